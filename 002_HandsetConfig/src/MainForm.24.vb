' Declares, inside the main form class, two enumerations and a set of delegate types. One
' enumeration names three reply kinds, and the other names a NONE state followed by five readout
' and five transmit stages. The delegates cover subs that take either no argument or a single
' object of a named type.
Imports System.IO.Ports
Imports System.Management

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Values take default numbering, so SMS is 0, ISM is 1 and XMLFile is 2.
    ''' </summary>
    Public Enum ConfigReplyType
        SMS
        ISM
        XMLFile
    End Enum
    ''' <summary>
    ''' NONE is 0, so an unassigned field of this type starts at NONE. With default numbering,
    ''' READOUT_STAGE1 to READOUT_STAGE5 are 1 to 5, and TRANSMIT_STAGE1 is 6.
    ''' </summary>
    Public Enum ConfigProcessState
        NONE
        READOUT_STAGE1
        READOUT_STAGE2
        READOUT_STAGE3
        READOUT_STAGE4
        READOUT_STAGE5
        TRANSMIT_STAGE1
        TRANSMIT_STAGE2
        TRANSMIT_STAGE3
        TRANSMIT_STAGE4
        TRANSMIT_STAGE5
    End Enum

    ''' <summary>
    ''' Both button delegates have the same empty signature, so any parameterless Sub can be bound
    ''' to either.
    ''' </summary>
    Public Delegate Sub DisableButtonsDelegate()
    Public Delegate Sub EnableButtonsDelegate()
    ''' <summary>
    ''' Each delegate here takes exactly one argument of the type shown and is private to this
    ''' class.
    ''' </summary>
    Private Delegate Sub FillFromInComingGITDelegate(GIT As GIT)
    Private Delegate Sub FillFromInComingGP1Delegate(GP1 As GP1)
    Private Delegate Sub FillFromInComingIMSIDelegate(IMSI As IMSI)
    Private Delegate Sub FillFromInComingKX1Delegate(KX1 As KX1)
    Private Delegate Sub FillFromInComingKX2Delegate(KX2 As KX2)
    Private Delegate Sub FillFromInComingKX3Delegate(KX3 As KX3)
    Private Delegate Sub FillFromInComingKX4Delegate(KX4 As KX4)
    Private Delegate Sub FillFromInComingKX5Delegate(KX5 As KX5)
    Private Delegate Sub FillFromInComingKX6Delegate(KX6 As KX6)
    Private Delegate Sub FillFromInComingKX7Delegate(KX7 As KX7)
    Private Delegate Sub FillFromInComingKX8Delegate(KX8 As KX8)
    Private Delegate Sub FillFromInComingKX9Delegate(KX9 As KX9)
    Private Delegate Sub FillFromInComingKXA1Delegate(KXA1 As KXA1)
    Private Delegate Sub FillFromInComingKXA2Delegate(KXA2 As KXA2)
    Private Delegate Sub FillFromInComingKXBDelegate(KXB As KXB)
    Private Delegate Sub FillFromInComingKXC1Delegate(KXC1 As KXC1)
    Private Delegate Sub FillFromInComingKXC2Delegate(KXC2 As KXC2)
    Private Delegate Sub FillFromInComingKXDDelegate(KXD As KXD)
    Private Delegate Sub FillFromInComingKXFDelegate(KXF As KXF)
    Private Delegate Sub FillFromInComingKXGDelegate(KXG As KXG)
    Private Delegate Sub FillFromInComingKXP13Delegate(KXP13 As KXP13)
    Private Delegate Sub FillFromInComingKXP1Delegate(KXP1 As KXP1)
    Private Delegate Sub FillFromInComingKXP7Delegate(KXP7 As KXP7)
    Private Delegate Sub FillFromInComingKXSDelegate(KXS As KXS)
    Private Delegate Sub FillFromInComingKXTDelegate(KXT As KXT)
    Private Delegate Sub FillFromInComingKXVCDelegate(KXVC As KXVC)
    ''' <summary>
    ''' These six delegates all take the same MK type, so one Sub with an MK parameter can be bound
    ''' to any of them.
    ''' </summary>
    Private Delegate Sub FillFromInComingMK0Delegate(MK0 As MK)
    Private Delegate Sub FillFromInComingMK10Delegate(MK10 As MK)
    Private Delegate Sub FillFromInComingMK11Delegate(MK11 As MK)
    Private Delegate Sub FillFromInComingMK12Delegate(MK12 As MK)
    Private Delegate Sub FillFromInComingMK13Delegate(MK13 As MK)
    Private Delegate Sub FillFromInComingMK14Delegate(MK14 As MK)
End Class
