' Declares plain value types that carry handset data between parts of the program. None has
' methods or shared state, so each copy stands alone. Handset records, acknowledgements, progress
' text and config parameters hold only strings or flags, while AlarmBitmask gathers alarm and
' event flags as constants.
Imports System.Collections.Generic
Public Structure ISMHandsets
    Dim SerialID As String
    Dim RSSI As String
    Dim HardwareRev As String
    Dim Firmwarehash As String
    Dim Firmwaredate As String
End Structure

Public Structure AlarmBitmask

    ''' <summary>
    ''' Each constant is a distinct power of two, so flags combine with Or and are tested with And:
    ''' PANIC_BUTTON_ALARM Or TILT_ALARM gives 8 + 2048 = 2056, and 2056 And TILT_ALARM is nonzero.
    ''' </summary>
    Public Const BATTERY_20_PERCENT = 2
    Public Const ALARM_RESET = 4
    Public Const PANIC_BUTTON_ALARM = 8
    Public Const GREEN_BUTTON = 64
    Public Const BLACK_BUTTON = 128
    Public Const RED_BUTTON_ALARM = 256
    Public Const TIME_ALARM = 512
    Public Const NO_MOTION_ALARM = 1024
    Public Const TILT_ALARM = 2048
    Public Const WATCHMAN_MESSAGE = 4096
    Public Const BATTERY_LOW_ON_BEACON = 8192
    Public Const SENSOR_TEST_FAILED = 16384
    Public Const DEVICE_SWITCHOFF = 32768
    Public Const DEVICE_SWITCHON = 65536
    Public Const LIFECHECK = 131072
    Public Const BATTERY_0_PERCENT = 262144
    Public Const BATTERY_LOW_ON_PANIC_BUTTON = 1048576
    Public Const SOS_BUTTON_PRESSED = 2097152
    Public Const ALLOWED_AREA_LEFT = 4194304
    Public Const CRASH_ALARM = 8388608
    Public Const LOSS_ALARM = 16777216
    Public Const DEVICE_OUT_OF_CHARGER = 33554432
    Public Const DEVICE_IN_CHARGER = 67108864
    Public Const ESCAPE_ALARM = 134217728
    Public Const REP_LIFECHECK = 268435456
End Structure

Public Structure KXAcknowledgement
    Dim KXType As MainForm.KXTypes
    Dim Checked As Boolean
End Structure

Public Structure ISMHandsetListContainer

    ''' <summary>
    ''' This is Nothing in a new instance, so a New List must be assigned before any handset is
    ''' added.
    ''' </summary>
    Dim ISMHandsetList As List(Of ISMHandsets)

End Structure

Public Structure ISMConfigProgressInformation

    Dim progress As String
    Dim state As String
End Structure

Public Structure ISMConfigParameters

    Dim Configurl As String
    Dim SerialNumber As String
    Dim configSMS As String
End Structure
