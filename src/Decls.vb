' Declares the enums and records used to describe Windows devices through native interop:
' device-info set flags, device-info and property-key records, return codes, registry property
' codes, problem codes, capability and status bits, power capabilities and property types. No
' calls are made here; the types only give names and layouts to the values other code exchanges
' with native functions. Each record's field order and types must follow its native layout, and
' flag enums are meant to be combined with Or and tested with And.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles
#Disable Warning CC0090 ' Static field
#Disable Warning CC0030 ' Static constructor detected

''' <summary>
''' Members take implicit values from 0, so Unspecified is 0, D0 is 1 and Maximum is 5.
''' </summary>
Public Enum DEVICE_POWER_STATE
    Unspecified
    D0
    D1
    D2
    D3
    Maximum
End Enum

''' <summary>
''' Each member is a single bit, so flags combine by Or; for example Present Or AllClasses gives 6.
''' </summary>
Public Enum GetClassDevsFlags As UInteger
    [Default] = 1
    Present = 2
    AllClasses = 4
    Profile = 8
    DeviceInterface = 16
End Enum

''' <summary>
''' Passed to native code by layout, so field order and types must stay as they are; reserved is
''' IntPtr, so the record's size differs between 32- and 64-bit processes.
''' </summary>
Public Structure SP_DEVINFO_DATA
    Public cbSize As Integer
    Public classGuid As Guid
    Public devInst As UInteger
    Public reserved As IntPtr
End Structure

''' <summary>
''' A device property key: the GUID of its property set and the property's number in it. Field
''' order and types must match the native DEVPROPKEY record.
''' </summary>
Public Structure DEVPROPKEY
    Public fmtid As Guid
    Public pid As UInteger

    ''' <summary>
    ''' Me is needed for pid because the parameter shadows the field; fmtid needs none because the
    ''' parameter is named guid.
    ''' </summary>
    Public Sub New(guid As Guid, pid As UInteger)
        fmtid = guid
        Me.pid = pid
    End Sub
End Structure

''' <summary>
''' Holds one named code, 13; because the type is UInteger, it can still carry any other returned
''' value for comparison.
''' </summary>
Public Enum CONFIGRET As UInteger
    CR_NO_SUCH_DEVINST = &HD
End Enum

''' <summary>
''' Selects which registry property to read: 0 for the description, 12 for the friendly name.
''' </summary>
Public Enum SPDRP As UInteger
    SPDRP_DEVICEDESC = 0
    SPDRP_FRIENDLYNAME = &HC
End Enum

''' <summary>
''' The values are sequential codes, not bits, so compare them with equality and not with And;
''' NUM_CM_PROB (51) is one past the last code.
''' </summary>
Public Enum DevProblemCodeFlags As UInteger
    CM_PROB_NO_PROBLEM = 0
    CM_PROB_NOT_CONFIGURED = 1
    CM_PROB_DEVLOADER_FAILED = 2
    CM_PROB_OUT_OF_MEMORY = 3
    CM_PROB_ENTRY_IS_WRONG_TYPE = 4
    CM_PROB_LACKED_ARBITRATOR = 5
    CM_PROB_BOOT_CONFIG_CONFLICT = 6
    CM_PROB_FAILED_FILTER = 7
    CM_PROB_DEVLOADER_NOT_FOUND = 8
    CM_PROB_INVALID_DATA = 9
    CM_PROB_FAILED_START = 10
    CM_PROB_LIAR = 11
    CM_PROB_NORMAL_CONFLICT = 12
    CM_PROB_NOT_VERIFIED = 13
    CM_PROB_NEED_RESTART = 14
    CM_PROB_REENUMERATION = 15
    CM_PROB_PARTIAL_LOG_CONF = 16
    CM_PROB_UNKNOWN_RESOURCE = 17
    CM_PROB_REINSTALL = 18
    CM_PROB_REGISTRY = 19
    CM_PROB_VXDLDR = 20
    CM_PROB_WILL_BE_REMOVED = 21
    CM_PROB_DISABLED = 22
    CM_PROB_DEVLOADER_NOT_READY = 23
    CM_PROB_DEVICE_NOT_THERE = 24
    CM_PROB_MOVED = 25
    CM_PROB_TOO_EARLY = 26
    CM_PROB_NO_VALID_LOG_CONF = 27
    CM_PROB_FAILED_INSTALL = 28
    CM_PROB_HARDWARE_DISABLED = 29
    CM_PROB_CANT_SHARE_IRQ = 30
    CM_PROB_FAILED_ADD = 31
    CM_PROB_DISABLED_SERVICE = 32
    CM_PROB_TRANSLATION_FAILED = 33
    CM_PROB_NO_SOFTCONFIG = 34
    CM_PROB_BIOS_TABLE = 35
    CM_PROB_IRQ_TRANSLATION_FAILED = 36
    CM_PROB_FAILED_DRIVER_ENTRY = 37
    CM_PROB_DRIVER_FAILED_PRIOR_UNLOAD = 38
    CM_PROB_DRIVER_FAILED_LOAD = 39
    CM_PROB_DRIVER_SERVICE_KEY_INVALID = 40
    CM_PROB_LEGACY_SERVICE_NO_DEVICES = 41
    CM_PROB_DUPLICATE_DEVICE = 42
    CM_PROB_FAILED_POST_START = 43
    CM_PROB_HALTED = 44
    CM_PROB_PHANTOM = 45
    CM_PROB_SYSTEM_SHUTDOWN = 46
    CM_PROB_HELD_FOR_EJECT = 47
    CM_PROB_DRIVER_BLOCKED = 48
    CM_PROB_REGISTRY_TOO_LARGE = 49
    CM_PROB_SETPROPERTIES_FAILED = 50
    NUM_CM_PROB = 51
End Enum

Public Enum DevCapabilityFlags
    LOCKSUPPORTED = 1
    EJECTSUPPORTED = 2
    REMOVABLE = 4
    DOCKDEVICE = 8
    UNIQUEID = 16
    SILENTINSTALL = 32
    RAWDEVICEOK = 64
    SURPRISEREMOVALOK = 128
    HARDWAREDISABLED = 256
    NONDYNAMIC = 512
End Enum

''' <summary>
''' The last member is the sign bit of the Integer base (&amp;H80000000), which is why it is written
''' as -2147483648.
''' </summary>
Public Enum DevNodeStatusFlags
    DN_ROOT_ENUMERATED = 1
    DN_DRIVER_LOADED = 2
    DN_ENUM_LOADED = 4
    DN_STARTED = 8
    DN_MANUAL = 16
    DN_NEED_TO_ENUM = 32
    DN_NOT_FIRST_TIME = 64
    DN_HARDWARE_ENUM = 128
    DN_LIAR = 256
    DN_HAS_MARK = 512
    DN_HAS_PROBLEM = 1024
    DN_FILTERED = 2048
    DN_MOVED = 4096
    DN_DISABLEABLE = 8192
    DN_REMOVABLE = 16384
    DN_PRIVATE_PROBLEM = 32768
    DN_MF_PARENT = 65536
    DN_MF_CHILD = 131072
    DN_WILL_BE_REMOVED = 262144
    DN_NOT_FIRST_TIMEE = 524288
    DN_STOP_FREE_RES = 1048576
    DN_REBAL_CANDIDATE = 2097152
    DN_BAD_PARTIAL = 4194304
    DN_NT_ENUMERATOR = 8388608
    DN_NT_DRIVER = 16777216
    DN_NEEDS_LOCKING = 33554432
    DN_ARM_WAKEUP = 67108864
    DN_APM_ENUMERATOR = 134217728
    DN_APM_DRIVER = 268435456
    DN_SILENT_INSTALL = 536870912
    DN_NO_SHOW_IN_DM = 1073741824
    DN_BOOT_LOG_PROB = -2147483648
End Enum

''' <summary>
''' The device-state bits lie in the low 16 bits, and the system-state bits begin at 65536 (bit 16);
''' S4 and S5 are bits 24 and 25.
''' </summary>
Public Enum POWER_DEVICE_CAPS
    D0_SUPPORTED = 1
    D1_SUPPORTED = 2
    D2_SUPPORTED = 4
    D3_SUPPORTED = 8
    WAKE_FROM_D0_SUPPORTED = 16
    WAKE_FROM_D1_SUPPORTED = 32
    WAKE_FROM_D3_SUPPORTED = 128
    WARM_EJECT_SUPPORTED = 256

    S0_SUPPORTED = 65536
    S1_SUPPORTED = 131072
    S2_SUPPORTED = 262144
    S3_SUPPORTED = 524288

    WAKE_FROM_S0_SUPPORTED = 1048576
    WAKE_FROM_S1_SUPPORTED = 2097152
    WAKE_FROM_S2_SUPPORTED = 4194304
    WAKE_FROM_S3_SUPPORTED = 8388608

    S4_SUPPORTED = 16777216
    S5_SUPPORTED = 33554432
End Enum

''' <summary>
''' A type is a base value in the low bits, optionally combined by Or with a modifier:
''' TYPE_STRING_LIST is &amp;H12 Or &amp;H2000 = &amp;H2012, and TYPE_BINARY is &amp;H3 Or
''' &amp;H1000 = &amp;H1003.
''' </summary>
Public Enum DevPropTypes
    TYPEMOD_ARRAY = &H1000
    TYPEMOD_LIST = &H2000
    TYPE_EMPTY = &H0
    TYPE_NULL = &H1
    TYPE_SBYTE = &H2
    TYPE_BYTE = &H3
    TYPE_INT16 = &H4
    TYPE_UINT16 = &H5
    TYPE_INT32 = &H6
    TYPE_UINT32 = &H7
    TYPE_INT64 = &H8
    TYPE_UINT64 = &H9
    TYPE_FLOAT = &HA
    TYPE_DOUBLE = &HB
    TYPE_DECIMAL = &HC
    TYPE_GUID = &HD
    TYPE_CURRENCY = &HE
    TYPE_DATE = &HF
    TYPE_FILETIME = &H10
    TYPE_BOOLEAN = &H11
    TYPE_STRING = &H12
    TYPE_STRING_LIST = (TYPE_STRING Or TYPEMOD_LIST)
    TYPE_SECURITY_DESCRIPTOR = &H13
    TYPE_SECURITY_DESCRIPTOR_STRING = &H14
    TYPE_DEVPROPKEY = &H15
    TYPE_DEVPROPTYPE = &H16
    TYPE_BINARY = (TYPE_BYTE Or TYPEMOD_ARRAY)
    TYPE_ERROR = &H17
    TYPE_NTSTATUS = &H18
    TYPE_STRING_INDIRECT = &H19
End Enum
#Enable Warning CC0030 ' Static constructor detected
#Enable Warning CC0090 ' Static field
