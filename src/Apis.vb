Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' The native calls that ListDevices makes into Windows' device installer, configuration manager
''' and registry. Strings go as 8-bit (ANSI) text.
''' </summary>
Module Apis
    Public Const DIF_REMOVE As UInteger = 5

    <DllImport("setupapi.dll", CharSet:=CharSet.Ansi)>
    Public Function SetupDiGetClassDevs(ByRef ClassGuid As Guid, Enumerator As IntPtr, hwndParent As IntPtr, Flags As UInteger) As IntPtr
    End Function

    <DllImport("setupapi.dll")>
    Public Function SetupDiEnumDeviceInfo(DeviceInfoSet As IntPtr, MemberIndex As UInteger, ByRef DeviceInfoData As SP_DEVINFO_DATA) As Boolean
    End Function

    <DllImport("setupapi.dll")>
    Public Function SetupDiDestroyDeviceInfoList(DeviceInfoSet As IntPtr) As Boolean
    End Function

    <DllImport("setupapi.dll", CharSet:=CharSet.Ansi)>
    Public Function SetupDiGetClassDescription(ByRef ClassGuid As Guid, ClassDescription As StringBuilder, ClassDescriptionSize As UInteger, ByRef RequiredSize As UInteger) As Boolean
    End Function

    <DllImport("setupapi.dll", CharSet:=CharSet.Ansi)>
    Public Function SetupDiGetDeviceRegistryProperty(DeviceInfoSet As IntPtr, ByRef DeviceInfoData As SP_DEVINFO_DATA, [Property] As SPDRP, ByRef PropertyRegDataType As UInteger, PropertyBuffer As StringBuilder, PropertyBufferSize As UInteger, ByRef RequiredSize As UInteger) As Boolean
    End Function

    <DllImport("setupapi.dll", CharSet:=CharSet.Ansi, ExactSpelling:=True)>
    Public Function SetupDiOpenClassRegKeyExA(ByRef ClassGuid As Guid, samDesired As UInteger, Flags As UInteger, MachineName As IntPtr, Reserved As IntPtr) As IntPtr
    End Function

    <DllImport("setupapi.dll", SetLastError:=True)>
    Public Function SetupDiCallClassInstaller(InstallFunction As UInteger, DeviceInfoSet As IntPtr, ByRef DeviceInfoData As SP_DEVINFO_DATA) As Boolean
    End Function

    <DllImport("cfgmgr32.dll")>
    Public Function CM_Get_DevNode_Status(ByRef pulStatus As UInteger, ByRef pulProblemNumber As UInteger, dnDevInst As UInteger, ulFlags As UInteger) As CONFIGRET
    End Function

    <DllImport("cfgmgr32.dll")>
    Public Function CM_Enumerate_Classes(ulClassIndex As UInteger, ByRef ClassGuid As Guid, ulFlags As UInteger) As UInteger
    End Function

    <DllImport("advapi32.dll", CharSet:=CharSet.Ansi, ExactSpelling:=True)>
    Public Function RegQueryValueA(hKey As IntPtr, lpSubKey As String, lpValue As StringBuilder, ByRef lpcbValue As UInteger) As Integer
    End Function

    <DllImport("advapi32.dll")>
    Public Function RegCloseKey(hKey As IntPtr) As Integer
    End Function
End Module
