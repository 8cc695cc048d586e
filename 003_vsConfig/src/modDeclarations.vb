Option Strict Off
Option Explicit On
''' <summary>
''' Enums, key constants and helpers used by vsConfig's modules and forms.
''' </summary>
Module modDeclarations

    ''' <summary>
    ''' Channel identities set by IdentifyChannels. 0 to 13 are the numbers DisplayChannelType
    ''' names; the GPS channels follow after 14.
    ''' </summary>
    Public Enum ChannelNames
        NONE = 0
        LATG = 1
        DISTANCEID = 2
        FUELUSEDID = 3
        GYROID = 4
        SYSTEMSPEEDID = 5
        LAPCOUNT = 6
        LAPTIME = 7
        SPLITTIME = 8
        ESERIAL = 9
        eRPM = 10
        eMPG = 11
        LAPDISTANCE = 12
        eTHROTTLE = 13
        GPS_LAT = 15
        GPS_LONG = 16
        GPS_ALT = 17
    End Enum

    ''' <summary>
    ''' Digital input types as frmDigital4 stores them: 2 ^ the index in its type list.
    ''' </summary>
    Public Enum ChannelTypes
        LCUNE_RPM_SYSTEM = 1
        LCUNE_MH_SYSTEM = 2
        LCUNE_RPM = 4
        LCUNE_MH = 8
        LCUNE_HZ = 16
        LCUNE_PULSES = 32
        LCUNE_FUEL_USED = 64
    End Enum

    ''' <summary>
    ''' What frmConvert leaves in SelectedChannel when no definition was chosen.
    ''' </summary>
    Public Enum RESULTS
        ADD = -1
        CANCEL = -2
        SKIP = -3
    End Enum

    ''' <summary>
    ''' Calibration(ch).CalType as the frmCalibration menus set it.
    ''' </summary>
    Public Enum CalibrationType
        ctBreakpoint = 0
        ctLinear = 1
        ctQuadratic = 2
        ctBitBreakpoint = 4
    End Enum

    ''' <summary>
    ''' HardwareLevel values 1 to 6 (the level menu tags 0 to 5).
    ''' </summary>
    Public Enum HardwareLevels
        eCOBRA = 1
        eCOBRA_JR = 2
        eLITE = 3
        ePRO = 4
        eST = 5
        ePWC = 6
    End Enum

    Public Const vbKeyTab As Short = 9
    Public Const vbKeyReturn As Short = 13
    Public Const vbKeyEscape As Short = 27
    Public Const vbKeyLeft As Short = 37
    Public Const vbKeyUp As Short = 38
    Public Const vbKeyRight As Short = 39
    Public Const vbKeyDown As Short = 40
    ''' <summary>
    ''' Shift alone in KeyData \ 65536.
    ''' </summary>
    Public Const vbShiftMask As Short = 1

    ''' <summary>
    ''' The high byte of a 16-bit value, 0 to 255 (-1 gives 255).
    ''' </summary>
    Public Function HiByte(ByVal Value As Short) As Short
        Return (Value >> 8) And &HFF
    End Function

End Module
