' Declares the bindings to the native c3600.dll: constants for limits, error codes and flag masks,
' one Declare per exported function, and the fixed-layout structures those functions read or fill.
' Enums and structures are laid out to match the native memory byte for byte, so field order,
' types and sizes here must not change independently of the library. Every Declare returns Int32.
' The negative C3600_ERR_* values and zero for success are the codes C3600_GetErrorString accepts.
Imports System.Runtime.InteropServices
Module c3600

    ' Number of OptiDrive systems allowed
    Public Const MAX_SYSTEMS As Integer = 4

    ' Number of electronic devices allowed per OptiDrive
    Public Const MAX_DEVICES As Integer = 16

    ' Number of ports allowed
    Public Const MAX_PORTS As Integer = 8

    ' Infinite port wait time
    Public Const INFINITE_WAIT As Integer = -1

    ' Error codes
    Public Const C3600_ERR_OK As Integer = 0
    ''' <summary>
    ''' Every failure code is negative, so a test of result &lt; 0 separates any failure from
    ''' C3600_ERR_OK.
    ''' </summary>
    Public Const C3600_ERR_INVALID_PORT As Integer = -1
    Public Const C3600_ERR_INVALID_SYSID As Integer = -2
    Public Const C3600_ERR_INVALID_DEVID As Integer = -3
    Public Const C3600_ERR_INVALID_VALUE As Integer = -4
    Public Const C3600_ERR_WRITE_FAIL As Integer = -5
    Public Const C3600_ERR_READ_FAIL As Integer = -6
    Public Const C3600_ERR_READ_SUM As Integer = -7
    Public Const C3600_ERR_READ_LEN As Integer = -8
    Public Const C3600_ERR_READ_TIMEOUT As Integer = -9
    Public Const C3600_ERR_ALREADY_OPEN As Integer = -10
    Public Const C3600_ERR_CLOSED As Integer = -11
    Public Const C3600_ERR_CREATE_LOCK As Integer = -12
    Public Const C3600_ERR_LOCK_TIMEOUT As Integer = -13
    Public Const C3600_ERR_DEV_UNAVAILABLE As Integer = -14
    Public Const C3600_ERR_FUNC_UNSUPPORTED As Integer = -15
    Public Const C3600_ERR_METER_OVERRANGE As Integer = -16
    Public Const C3600_ERR_LOCK_ABANDONED As Integer = -17
    Public Const C3600_ERR_INVALID_HANDLE As Integer = -19
    Public Const C3600_ERR_GETCOMMMODEMSTATUS As Integer = -20
    Public Const C3600_ERR_SETCOMMSTATE As Integer = -21
    Public Const C3600_ERR_INTERNAL As Integer = -99

    ' Fault bit masks
    Public Const FAULT_VMETER_ADC As Integer = 64
    ''' <summary>
    ''' Each mask is a single bit, tested with And against the flags from C3600_GetFaultFlags; for
    ''' example flags = 96 (64 + 32) has both ADC bits set and FAULT_SETPOINT_DAC clear.
    ''' </summary>
    Public Const FAULT_IMETER_ADC As Integer = 32
    Public Const FAULT_SETPOINT_DAC As Integer = 8

    ' Status bit masks
    Public Const STATUS_RESET As Integer = 128
    ''' <summary>
    ''' Each mask is a distinct power of two, so several can be set at once; for example flags = 20
    ''' gives 20 And STATUS_FAULT = 16 and 20 And STATUS_OUTPUT_ENABLED = 4, both nonzero, while
    ''' every other mask gives 0.
    ''' </summary>
    Public Const STATUS_OVER_TEMP As Integer = 32
    Public Const STATUS_FAULT As Integer = 16
    Public Const STATUS_EEBUSY As Integer = 8
    Public Const STATUS_OUTPUT_ENABLED As Integer = 4
    Public Const STATUS_OVER_CURRENT As Integer = 2
    Public Const STATUS_OVER_VOLTAGE As Integer = 1


    ' Meter IDs
    Public Const METER_V As Integer = 0
    ''' <summary>
    ''' These are the values meant for the meterid argument of C3600_GetMeter.
    ''' </summary>
    Public Const METER_I As Integer = 1
    Public Const METER_T As Integer = 2

    ' Number of device types
    Public Const NUM_DEVTYPES As Integer = 8

    ' Declare the DLL functions
    Private Const DLL As String = "c3600.dll"

    ''' <summary>
    ''' version is ByRef, so the library writes into the caller's own Int32 variable.
    ''' </summary>
    Declare Function C3600_ApiOpen Lib "c3600.dll" Alias "C3600_ApiOpen" (ByRef version As Int32) As Int32
    Declare Function C3600_ApiClose Lib "c3600.dll" Alias "C3600_ApiClose" () As Int32

    Declare Function C3600_OpenSystem Lib "c3600.dll" Alias "C3600_OpenSystem" (ByVal sysid As Int32, ByVal port As Int32, ByVal maxtime As Int32) As Int32
    Declare Function C3600_CloseSystem Lib "c3600.dll" Alias "C3600_CloseSystem" (ByVal sysid As Int32) As Int32

    ''' <summary>
    ''' SYS_INFO is passed ByRef, so the marshaler hands the library a pointer and copies the packed
    ''' layout back into the caller's structure afterwards.
    ''' </summary>
    Declare Function C3600_GetSysInfo Lib "c3600.dll" Alias "C3600_GetSysInfo" (ByVal sysid As Int32, ByRef sysinfo As SYS_INFO, ByVal maxtime As Int32) As Int32
    ''' <summary>
    ''' Values are implicit, running from NONE = 0 to SUPPRESSOR = 7, which gives eight members, the
    ''' same count as NUM_DEVTYPES. Each is passed by value as a 32-bit integer.
    ''' </summary>
    Enum DEVTYPE
        NONE = 0
        UNKNOWN
        ACCELERATOR
        BIAS
        EXTRACTOR
        FILAMENT
        LENS
        SUPPRESSOR
    End Enum
    Declare Function C3600_GetDevInfo Lib "c3600.dll" Alias "C3600_GetDevInfo" (ByVal sysid As Int32, ByVal devtyp As DEVTYPE, ByVal devindex As Int32, ByRef devinfo As DEV_INFO, ByVal maxtime As Int32) As Int32
    Declare Function C3600_GetFaultFlags Lib "c3600.dll" Alias "C3600_GetFaultFlags" (ByVal sysid As Int32, ByVal devtyp As DEVTYPE, ByVal devindex As Int32, ByRef flags As Int32, ByVal maxtime As Int32) As Int32
    Declare Function C3600_GetStatusFlags Lib "c3600.dll" Alias "C3600_GetStatusFlags" (ByVal sysid As Int32, ByVal devtyp As DEVTYPE, ByVal devindex As Int32, ByRef flags As Int32, ByVal maxtime As Int32) As Int32
    ''' <summary>
    ''' One call yields two readings through ByRef: data as a Double and rawdata as an Int32.
    ''' </summary>
    Declare Function C3600_GetMeter Lib "c3600.dll" Alias "C3600_GetMeter" (ByVal sysid As Int32, ByVal devtyp As DEVTYPE, ByVal devindex As Int32, ByVal meterid As Int32, ByRef data As Double, ByRef rawdata As Int32, ByVal maxtime As Int32) As Int32
    Declare Function C3600_GetOutput Lib "c3600.dll" Alias "C3600_GetOutput" (ByVal sysid As Int32, ByVal devtyp As DEVTYPE, ByVal devindex As Int32, ByRef data As Double, ByRef rawdata As Int32, ByRef enable As Int32, ByVal maxtime As Int32) As Int32
    Declare Function C3600_SetOutput Lib "c3600.dll" Alias "C3600_SetOutput" (ByVal sysid As Int32, ByVal devtyp As DEVTYPE, ByVal devindex As Int32, ByVal data As Double, ByVal enable As Int32, ByVal maxtime As Int32) As Int32

    Declare Function C3600_SetWatchdog Lib "c3600.dll" Alias "C3600_SetWatchdog" (ByVal sysid As Int32, ByVal msec As Int32, ByVal maxtime As Int32) As Int32
    Declare Function C3600_SysReset Lib "c3600.dll" Alias "C3600_SysReset" (ByVal sysid As Int32, ByVal hard As Int32, ByVal maxtime As Int32) As Int32

    Declare Function C3600_GetAlarm Lib "c3600.dll" Alias "C3600_GetAlarm" (ByVal sysid As Int32, ByRef alarm As Int32, ByVal maxtime As Int32) As Int32
    ''' <summary>
    ''' The result is a native pointer rather than a String, so the caller converts it with a
    ''' Marshal.PtrToString method.
    ''' </summary>
    Declare Function C3600_GetErrorString Lib "c3600.dll" Alias "C3600_GetErrorString" (ByVal errcode As Int32) As IntPtr

    ' Funciones De Puerto
    Declare Function C3600_ReadPort Lib "c3600.dll" Alias "C3600_ReadPort" (ByVal sysid As Int32, ByVal devaddr As Int32, ByRef buf As Byte, ByRef nbytes As Int32, ByVal maxtime As Int32) As Int32
    Declare Function C3600_WritePort Lib "c3600.dll" Alias "C3600_WritePort" (ByVal sysid As Int32, ByVal devaddr As Int32, ByRef buf As Byte, ByRef nbytes As Int32, ByVal maxtime As Int32) As Int32

    Declare Function C3600_GetEEPROM Lib "c3600.dll" Alias "C3600_GetEEPROM" (ByVal sysid As Int32, ByVal devaddr As Int32, ByVal eeaddr As Int32, ByRef data As Byte, ByVal maxtime As Int32) As Int32
    Declare Function C3600_SetEEPROM Lib "c3600.dll" Alias "C3600_SetEEPROM" (ByVal sysid As Int32, ByVal devaddr As Int32, ByVal eeaddr As Int32, ByVal value As Int32, ByVal maxtime As Int32) As Int32

    Declare Function C3600_SetDevConfig Lib "c3600.dll" Alias "C3600_SetDevConfig" (ByVal sysid As Int32, ByVal devnum As Int32, ByRef cfg As DEV_CONFIG, ByVal maxtime As Int32) As Int32
    Declare Function C3600_GetDevConfig Lib "c3600.dll" Alias "C3600_GetDevConfig" (ByVal sysid As Int32, ByVal devnum As Int32, ByRef cfg As DEV_CONFIG, ByRef is_valid As Int32, ByVal maxtime As Int32) As Int32

    Declare Function C3600_SetSysConfig Lib "c3600.dll" Alias "C3600_SetSysConfig" (ByVal sysid As Int32, ByRef cfg As SYS_CONFIG, ByVal maxtime As Int32) As Int32
    Declare Function C3600_GetSysConfig Lib "c3600.dll" Alias "C3600_GetSysConfig" (ByVal sysid As Int32, ByRef cfg As SYS_CONFIG, ByRef is_valid As Int32, ByVal maxtime As Int32) As Int32

    ''' <summary>
    ''' raw goes in by value, while data is ByRef, so the library can write a Double back into the
    ''' caller's variable.
    ''' </summary>
    Declare Function C3600_SetOutputRaw Lib "c3600.dll" Alias "C3600_SetOutputRaw" (ByVal sysid As Int32, ByVal devtyp As DEVTYPE, ByVal devindex As Int32, ByVal raw As Int32, ByRef data As Double, ByVal enable As Int32, ByVal maxtime As Int32) As Int32

    Declare Function C3600_HalGetLastError Lib "c3600.dll" Alias "C3600_HalGetLastError" () As Int32

    ' Structures-------------------------------------------------------------------------
    ' Valid range interval for device's power supply
    <StructLayout(LayoutKind.Sequential, Pack:=1)> Structure OUT_RANGE
        ''' <summary>
        ''' With Pack:=1 the two Doubles take 16 bytes, max first, so swapping the fields would swap
        ''' the limits on the native side.
        ''' </summary>
        Dim max As Double
        Dim min As Double
    End Structure

    ''' <summary>
    ''' With Pack:=1 this is 4 + 8 + 13 = 25 bytes. ByValTStr keeps room for a terminator, so model
    ''' holds at most 7 characters and serial_num at most 12.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> Structure SYS_INFO
        Dim is_valid As Int32
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=8)> Dim model As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=13)> Dim serial_num As String
    End Structure

    ' Setpoint/meter calibration
    <StructLayout(LayoutKind.Sequential, Pack:=1)> Structure CAL_CONST
        ''' <summary>
        ''' Two Int32 fields and a Single make 12 bytes with no padding.
        ''' </summary>
        Dim baseval As Int32
        Dim toffset As Int32
        Dim tslope As Single
    End Structure
    ' Setpoint/meter calibration
    <StructLayout(LayoutKind.Sequential, Pack:=1)> Structure CAL_PAIR
        ''' <summary>
        ''' Two CAL_CONST structures make 24 bytes, with max stored before min.
        ''' </summary>
        Dim max As CAL_CONST
        Dim min As CAL_CONST
    End Structure

    ' Second enumeration of device's classes
    Enum DEVCLASS
        ''' <summary>
        ''' The implicit values 0 to 3 marshal as a 4-byte integer inside DEV_CONFIG.
        ''' </summary>
        DEV0
        DEV1
        SAD
        DEVX
    End Enum

    ' Device's information
    <StructLayout(LayoutKind.Sequential, Pack:=1)> Structure DEV_INFO
        ''' <summary>
        ''' ByValArray stores two OUT_RANGE values inline (32 bytes), so the whole structure is 32 +
        ''' 4 + 4 + 4 + 2 = 46 bytes.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Dim range() As OUT_RANGE
        Dim sptype As SIGTYPE
        Dim is_detected As Int32
        Dim is_valid As Int32
        Dim fwversion As UInt16
    End Structure
    ''' <summary>
    ''' The UInt32 base type fixes the field width at 4 bytes, with VOLTS = 0 and AMPS = 1.
    ''' </summary>
    Enum SIGTYPE As UInt32
        VOLTS = 0
        AMPS
    End Enum

    ' Device's Configuration
    <StructLayout(LayoutKind.Sequential, Pack:=1)> Structure DEV_CONFIG
        ''' <summary>
        ''' Packed size: setpoint 24, meter 48 and range 32, then five 4-byte fields and a 2-byte
        ''' fwversion, for 126 bytes in total.
        ''' </summary>
        Dim setpoint As CAL_PAIR
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Dim meter() As CAL_PAIR
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Dim range() As OUT_RANGE
        Dim setpoint_type As SIGTYPE
        Dim devtype As DEVTYPE
        Dim devclass As DEVCLASS
        Dim devaddr As Int32
        Dim type_index As Int32
        Dim fwversion As UInt16
    End Structure

    ''' <summary>
    ''' The string fields use the same sizes and limits as SYS_INFO, so this structure is also 25
    ''' bytes.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> Structure SYS_CONFIG
        Dim num_clusters As Int32
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=8)> Dim model As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=13)> Dim serial_num As String
    End Structure

End Module
