Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Handset_Config.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Apps_Icon_Template_File_B_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Apps-Icon-Template-File-B-icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BeaconFilterAcceptAllBeacons() As String
            Get
                Return ResourceManager.GetString("BeaconFilterAcceptAllBeacons", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BeaconFilterAcceptNoBeacons() As String
            Get
                Return ResourceManager.GetString("BeaconFilterAcceptNoBeacons", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BeaconFilterOnlySpecFacilityID() As String
            Get
                Return ResourceManager.GetString("BeaconFilterOnlySpecFacilityID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Custom_Icon_Design_Pretty_Office_9_Open_file() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Custom-Icon-Design-Pretty-Office-9-Open-file", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Double_J_Design_Ravenna_3d_USB_Stick() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Double-J-Design-Ravenna-3d-USB-Stick", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property file_pdf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("file_pdf", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property filetype_pdf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("filetype_pdf", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property globe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("globe", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Oxygen_Icons_org_Oxygen_Actions_document_save() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Oxygen-Icons.org-Oxygen-Actions-document-save", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Oxygen_Icons_org_Oxygen_Apps_system_software_update() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Oxygen-Icons.org-Oxygen-Apps-system-software-update", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pdf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pdf", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strAreYouSure() As String
            Get
                Return ResourceManager.GetString("strAreYouSure", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strAttention() As String
            Get
                Return ResourceManager.GetString("strAttention", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strAttentionBlackButtonManualLifecheck() As String
            Get
                Return ResourceManager.GetString("strAttentionBlackButtonManualLifecheck", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strAudioMutingAllTonesActive() As String
            Get
                Return ResourceManager.GetString("strAudioMutingAllTonesActive", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strAudioMutingNoBeaconTones() As String
            Get
                Return ResourceManager.GetString("strAudioMutingNoBeaconTones", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strAudioMutingNoSystemNoRingtones() As String
            Get
                Return ResourceManager.GetString("strAudioMutingNoSystemNoRingtones", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strAudioMutingNoSystemTones() As String
            Get
                Return ResourceManager.GetString("strAudioMutingNoSystemTones", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBeaconModeOff() As String
            Get
                Return ResourceManager.GetString("strBeaconModeOff", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBeaconModeWatchman() As String
            Get
                Return ResourceManager.GetString("strBeaconModeWatchman", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBeaconWatchmanAtAlarm() As String
            Get
                Return ResourceManager.GetString("strBeaconWatchmanAtAlarm", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBehavChargerAutomatic() As String
            Get
                Return ResourceManager.GetString("strBehavChargerAutomatic", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBehavChargerKeepOnInCharger() As String
            Get
                Return ResourceManager.GetString("strBehavChargerKeepOnInCharger", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBehavChargerSwitchOffInCharger() As String
            Get
                Return ResourceManager.GetString("strBehavChargerSwitchOffInCharger", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBG24hReTest() As String
            Get
                Return ResourceManager.GetString("strBG24hReTest", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGAlarmBitmaskNotOK() As String
            Get
                Return ResourceManager.GetString("strBGAlarmBitmaskNotOK", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGAlarmReset() As String
            Get
                Return ResourceManager.GetString("strBGAlarmReset", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGAutomaticAlarmsNeeded() As String
            Get
                Return ResourceManager.GetString("strBGAutomaticAlarmsNeeded", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGBeaconBatCheck() As String
            Get
                Return ResourceManager.GetString("strBGBeaconBatCheck", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGLifeCheckInterval() As String
            Get
                Return ResourceManager.GetString("strBGLifeCheckInterval", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGLifeCheckMode() As String
            Get
                Return ResourceManager.GetString("strBGLifeCheckMode", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGnoAckSMS() As String
            Get
                Return ResourceManager.GetString("strBGnoAckSMS", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGnoAlarmSMSactive() As String
            Get
                Return ResourceManager.GetString("strBGnoAlarmSMSactive", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGNoLocationActive() As String
            Get
                Return ResourceManager.GetString("strBGNoLocationActive", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGNoLocationSelfCheck() As String
            Get
                Return ResourceManager.GetString("strBGNoLocationSelfCheck", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGNoMotionViolation() As String
            Get
                Return ResourceManager.GetString("strBGNoMotionViolation", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGNoSensorTestActiveAtAll() As String
            Get
                Return ResourceManager.GetString("strBGNoSensorTestActiveAtAll", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGNoSensortestForWatchmenMode() As String
            Get
                Return ResourceManager.GetString("strBGNoSensortestForWatchmenMode", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGnoViolationFound() As String
            Get
                Return ResourceManager.GetString("strBGnoViolationFound", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGnoVoiceCallActive() As String
            Get
                Return ResourceManager.GetString("strBGnoVoiceCallActive", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGNumberOfRetries() As String
            Get
                Return ResourceManager.GetString("strBGNumberOfRetries", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGOwnNumberMustBeSet() As String
            Get
                Return ResourceManager.GetString("strBGOwnNumberMustBeSet", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGPosDownViolation() As String
            Get
                Return ResourceManager.GetString("strBGPosDownViolation", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGRetryDelay() As String
            Get
                Return ResourceManager.GetString("strBGRetryDelay", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGSwitchOffSMS() As String
            Get
                Return ResourceManager.GetString("strBGSwitchOffSMS", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGSwitchOnSMS() As String
            Get
                Return ResourceManager.GetString("strBGSwitchOnSMS", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGSwitchOnWithRedButton() As String
            Get
                Return ResourceManager.GetString("strBGSwitchOnWithRedButton", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGTimeAlarmViolation() As String
            Get
                Return ResourceManager.GetString("strBGTimeAlarmViolation", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strBGVoiceNoCenterNoAutoAnswer() As String
            Get
                Return ResourceManager.GetString("strBGVoiceNoCenterNoAutoAnswer", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strConSuccessful() As String
            Get
                Return ResourceManager.GetString("strConSuccessful", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strCrashHigh() As String
            Get
                Return ResourceManager.GetString("strCrashHigh", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strCrashLow() As String
            Get
                Return ResourceManager.GetString("strCrashLow", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strCrashModerate() As String
            Get
                Return ResourceManager.GetString("strCrashModerate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strCrashOff() As String
            Get
                Return ResourceManager.GetString("strCrashOff", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strDetectBeacons() As String
            Get
                Return ResourceManager.GetString("strDetectBeacons", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strDNSOperational() As String
            Get
                Return ResourceManager.GetString("strDNSOperational", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strDoYouWantToUpdate() As String
            Get
                Return ResourceManager.GetString("strDoYouWantToUpdate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strDutch() As String
            Get
                Return ResourceManager.GetString("strDutch", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strEnglish() As String
            Get
                Return ResourceManager.GetString("strEnglish", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strFileCouldNotBeRead() As String
            Get
                Return ResourceManager.GetString("strFileCouldNotBeRead", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strFreeText() As String
            Get
                Return ResourceManager.GetString("strFreeText", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strFrench() As String
            Get
                Return ResourceManager.GetString("strFrench", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strGeoFencingBeacon() As String
            Get
                Return ResourceManager.GetString("strGeoFencingBeacon", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strGeoFencingGPSSquare() As String
            Get
                Return ResourceManager.GetString("strGeoFencingGPSSquare", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strGeoFencingInside() As String
            Get
                Return ResourceManager.GetString("strGeoFencingInside", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strGeoFencingOutside() As String
            Get
                Return ResourceManager.GetString("strGeoFencingOutside", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strGeoFencingUnused() As String
            Get
                Return ResourceManager.GetString("strGeoFencingUnused", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strGerman() As String
            Get
                Return ResourceManager.GetString("strGerman", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strGlobalTemplate() As String
            Get
                Return ResourceManager.GetString("strGlobalTemplate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strGlobalTemplateCouldNotBeRead() As String
            Get
                Return ResourceManager.GetString("strGlobalTemplateCouldNotBeRead", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strGlobalTemplateSetTo() As String
            Get
                Return ResourceManager.GetString("strGlobalTemplateSetTo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strGPSModeAGPS() As String
            Get
                Return ResourceManager.GetString("strGPSModeAGPS", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strGPSModeGPS() As String
            Get
                Return ResourceManager.GetString("strGPSModeGPS", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strGPSModeOff() As String
            Get
                Return ResourceManager.GetString("strGPSModeOff", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property String1() As String
            Get
                Return ResourceManager.GetString("String1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property String2() As String
            Get
                Return ResourceManager.GetString("String2", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strIpAddressAssigned() As String
            Get
                Return ResourceManager.GetString("strIpAddressAssigned", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strItalian() As String
            Get
                Return ResourceManager.GetString("strItalian", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strJobAbborted() As String
            Get
                Return ResourceManager.GetString("strJobAbborted", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strJobFailedPassword() As String
            Get
                Return ResourceManager.GetString("strJobFailedPassword", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strJobNotSuccessful() As String
            Get
                Return ResourceManager.GetString("strJobNotSuccessful", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strJobsuccessful() As String
            Get
                Return ResourceManager.GetString("strJobsuccessful", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strLifeCheckOff() As String
            Get
                Return ResourceManager.GetString("strLifeCheckOff", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strLifeCheckSMS() As String
            Get
                Return ResourceManager.GetString("strLifeCheckSMS", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strLifeCheckVoiceCall() As String
            Get
                Return ResourceManager.GetString("strLifeCheckVoiceCall", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strLossAlarmOff() As String
            Get
                Return ResourceManager.GetString("strLossAlarmOff", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strLossAlarmWithOutPreAlarm() As String
            Get
                Return ResourceManager.GetString("strLossAlarmWithOutPreAlarm", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strLossAlarmWithPreAlarm() As String
            Get
                Return ResourceManager.GetString("strLossAlarmWithPreAlarm", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strManLifeCheckDeactivated() As String
            Get
                Return ResourceManager.GetString("strManLifeCheckDeactivated", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strManLifeCheckLikeRegular() As String
            Get
                Return ResourceManager.GetString("strManLifeCheckLikeRegular", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strManLifeCheckSMS() As String
            Get
                Return ResourceManager.GetString("strManLifeCheckSMS", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strNoPhoneNumberOrSerialKnown() As String
            Get
                Return ResourceManager.GetString("strNoPhoneNumberOrSerialKnown", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strNotInstalled() As String
            Get
                Return ResourceManager.GetString("strNotInstalled", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strNotYetTested() As String
            Get
                Return ResourceManager.GetString("strNotYetTested", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strNoUpdateAvailable() As String
            Get
                Return ResourceManager.GetString("strNoUpdateAvailable", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strOKtoLoadDefaultValues() As String
            Get
                Return ResourceManager.GetString("strOKtoLoadDefaultValues", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strOKtoLoadTemplate() As String
            Get
                Return ResourceManager.GetString("strOKtoLoadTemplate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strOnlyXMLFilesPlease() As String
            Get
                Return ResourceManager.GetString("strOnlyXMLFilesPlease", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strPolish() As String
            Get
                Return ResourceManager.GetString("strPolish", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strResetAfterCenterHangupWithBlackButton() As String
            Get
                Return ResourceManager.GetString("strResetAfterCenterHangupWithBlackButton", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strResetAutomaticAfterCenterHangup() As String
            Get
                Return ResourceManager.GetString("strResetAutomaticAfterCenterHangup", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strResetEveryTime() As String
            Get
                Return ResourceManager.GetString("strResetEveryTime", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strResetWhenCallIsBuildWithBlackButton() As String
            Get
                Return ResourceManager.GetString("strResetWhenCallIsBuildWithBlackButton", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strSensorTestOff() As String
            Get
                Return ResourceManager.GetString("strSensorTestOff", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strSensorTestWithBeacon() As String
            Get
                Return ResourceManager.GetString("strSensorTestWithBeacon", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strSensorTestWithoutBeacon() As String
            Get
                Return ResourceManager.GetString("strSensorTestWithoutBeacon", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strSpanish() As String
            Get
                Return ResourceManager.GetString("strSpanish", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strSwitchGSFAlways() As String
            Get
                Return ResourceManager.GetString("strSwitchGSFAlways", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strSwitchGSFNo() As String
            Get
                Return ResourceManager.GetString("strSwitchGSFNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strSwitchGSFNoNetwork() As String
            Get
                Return ResourceManager.GetString("strSwitchGSFNoNetwork", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTAlarmroutingCheckboxes() As String
            Get
                Return ResourceManager.GetString("strTTAlarmroutingCheckboxes", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTAlarmRoutingMaximal() As String
            Get
                Return ResourceManager.GetString("strTTAlarmRoutingMaximal", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTAlarmRoutingMinimal() As String
            Get
                Return ResourceManager.GetString("strTTAlarmRoutingMinimal", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTAutoanswer() As String
            Get
                Return ResourceManager.GetString("strTTAutoanswer", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTAutoAPNConState() As String
            Get
                Return ResourceManager.GetString("strTTAutoAPNConState", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTAutomaticAPN() As String
            Get
                Return ResourceManager.GetString("strTTAutomaticAPN", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTAutomaticSelfSMSTimeSync() As String
            Get
                Return ResourceManager.GetString("strTTAutomaticSelfSMSTimeSync", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTAutomaticSwitchon() As String
            Get
                Return ResourceManager.GetString("strTTAutomaticSwitchon", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTBehavCharger() As String
            Get
                Return ResourceManager.GetString("strTTBehavCharger", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTBlackButton() As String
            Get
                Return ResourceManager.GetString("strTTBlackButton", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTConfigDestinationNumber() As String
            Get
                Return ResourceManager.GetString("strTTConfigDestinationNumber", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTDeviceAccessPW() As String
            Get
                Return ResourceManager.GetString("strTTDeviceAccessPW", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTDeviceName() As String
            Get
                Return ResourceManager.GetString("strTTDeviceName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTDeviceSerialNumber() As String
            Get
                Return ResourceManager.GetString("strTTDeviceSerialNumber", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTDeviceSMSC() As String
            Get
                Return ResourceManager.GetString("strTTDeviceSMSC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTGPRSAPN() As String
            Get
                Return ResourceManager.GetString("strTTGPRSAPN", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTGreenButton() As String
            Get
                Return ResourceManager.GetString("strTTGreenButton", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTHTTPLang() As String
            Get
                Return ResourceManager.GetString("strTTHTTPLang", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTHTTPPrio() As String
            Get
                Return ResourceManager.GetString("strTTHTTPPrio", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTHTTPType() As String
            Get
                Return ResourceManager.GetString("strTTHTTPType", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTHTTPURL() As String
            Get
                Return ResourceManager.GetString("strTTHTTPURL", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTIsACenter() As String
            Get
                Return ResourceManager.GetString("strTTIsACenter", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTISMLang() As String
            Get
                Return ResourceManager.GetString("strTTISMLang", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTISMPrio() As String
            Get
                Return ResourceManager.GetString("strTTISMPrio", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTISMType() As String
            Get
                Return ResourceManager.GetString("strTTISMType", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTLifeCheckVoiceCall() As String
            Get
                Return ResourceManager.GetString("strTTLifeCheckVoiceCall", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTManualAPNConState() As String
            Get
                Return ResourceManager.GetString("strTTManualAPNConState", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTNewPassword() As String
            Get
                Return ResourceManager.GetString("strTTNewPassword", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTOwnDeviceNumber() As String
            Get
                Return ResourceManager.GetString("strTTOwnDeviceNumber", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTPINinsideDevice() As String
            Get
                Return ResourceManager.GetString("strTTPINinsideDevice", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTSearchForHandsetViaISM() As String
            Get
                Return ResourceManager.GetString("strTTSearchForHandsetViaISM", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTSMSLang() As String
            Get
                Return ResourceManager.GetString("strTTSMSLang", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTSMSPrio() As String
            Get
                Return ResourceManager.GetString("strTTSMSPrio", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTSMSSlot() As String
            Get
                Return ResourceManager.GetString("strTTSMSSlot", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTSMSType() As String
            Get
                Return ResourceManager.GetString("strTTSMSType", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTSOSVoiceCall() As String
            Get
                Return ResourceManager.GetString("strTTSOSVoiceCall", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTSpeechLang() As String
            Get
                Return ResourceManager.GetString("strTTSpeechLang", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTTCPLang() As String
            Get
                Return ResourceManager.GetString("strTTTCPLang", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTTCPPrio() As String
            Get
                Return ResourceManager.GetString("strTTTCPPrio", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTTCPType() As String
            Get
                Return ResourceManager.GetString("strTTTCPType", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTTCPURL() As String
            Get
                Return ResourceManager.GetString("strTTTCPURL", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTTimeZone() As String
            Get
                Return ResourceManager.GetString("strTTTimeZone", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTUseSameNumber() As String
            Get
                Return ResourceManager.GetString("strTTUseSameNumber", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTVoicePrio() As String
            Get
                Return ResourceManager.GetString("strTTVoicePrio", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTTVoiceSlot() As String
            Get
                Return ResourceManager.GetString("strTTVoiceSlot", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strTurkish() As String
            Get
                Return ResourceManager.GetString("strTurkish", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strUnknown() As String
            Get
                Return ResourceManager.GetString("strUnknown", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strUpdateAvailable() As String
            Get
                Return ResourceManager.GetString("strUpdateAvailable", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strUseThisPath() As String
            Get
                Return ResourceManager.GetString("strUseThisPath", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strVibratorModeOff() As String
            Get
                Return ResourceManager.GetString("strVibratorModeOff", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strVibratorModeOnCallsAndSystemTones() As String
            Get
                Return ResourceManager.GetString("strVibratorModeOnCallsAndSystemTones", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strVibratorModeOnCallsOnly() As String
            Get
                Return ResourceManager.GetString("strVibratorModeOnCallsOnly", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strVibratorModeOnSystemTonesOnly() As String
            Get
                Return ResourceManager.GetString("strVibratorModeOnSystemTonesOnly", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strVoiceSpamFilterAllowAll() As String
            Get
                Return ResourceManager.GetString("strVoiceSpamFilterAllowAll", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strVoiceSpamFilterAllowKnownAndAnonymous() As String
            Get
                Return ResourceManager.GetString("strVoiceSpamFilterAllowKnownAndAnonymous", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strVoiceSpamFilterAllowOnlyKnown() As String
            Get
                Return ResourceManager.GetString("strVoiceSpamFilterAllowOnlyKnown", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property StrWriteNotSuccessful() As String
            Get
                Return ResourceManager.GetString("StrWriteNotSuccessful", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property strWriteSuccessful() As String
            Get
                Return ResourceManager.GetString("strWriteSuccessful", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property world() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("world", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
