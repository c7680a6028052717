' Builds a snapshot of the machine's devices grouped by setup class, and removes a single device
' by instance handle and class GUID. GetAllDevices first calls FillDeviceClass, which walks the
' classes through EnumDeviceClass and GetClassDevicesList, creating one empty SystemDevices bucket
' for each class whose class registry key can be opened. It then enumerates one SetupAPI device
' information set, filters each device, and files it into the bucket with the same class GUID.
' RemoveDevice repeats the same enumeration and runs the class installer's remove function on the
' matching device.
Imports System.Runtime.InteropServices

Class ListDevices

    Public Enum PresentDevices
        All
        Present
        Hidden
    End Enum
    ''' <summary>
    ''' Present stores the filter that was passed to GetAllDevices, not a reading taken from the
    ''' device. Sp_devinfo_data keeps the devInst and classGuid that RemoveDevice later matches on.
    ''' </summary>
    Public Structure Device
        Public FriendName As String
        Public Present As PresentDevices
        Public IsHidden As Boolean
        Public Sp_devinfo_data As SP_DEVINFO_DATA
    End Structure

    ''' <summary>
    ''' Each instance is one class bucket. FillDeviceClass creates it with an empty Devices list,
    ''' and AddDeviceInClass fills that list.
    ''' </summary>
    Public Class SystemDevices
        Public ClassGuid As Guid
        Public DeviceClassName As String
        Public Devices As List(Of Device)

        Sub New(guid As Guid, ClassName As String)
            DeviceClassName = ClassName
            ClassGuid = guid
            Devices = New List(Of Device)
        End Sub
    End Class


    Public Shared Function GetAllDevices(present As PresentDevices) As List(Of SystemDevices)
        Try
            ' With Present only devices currently attached are enumerated. All and Hidden both
            ' enumerate every device, and Hidden is narrowed later inside the loop.
            Dim flag As UInt32 = GetClassDevsFlags.AllClasses
            If present = PresentDevices.Present Then
                flag = GetClassDevsFlags.AllClasses Or GetClassDevsFlags.Present
            End If

            Dim listClasses As New List(Of SystemDevices)
            FillDeviceClass(listClasses)

            Dim hDev As IntPtr
            Dim NextDevice As Boolean
            Dim i As Integer
            Dim guidNullPtr As Guid = Guid.Empty
            hDev = Apis.SetupDiGetClassDevs(guidNullPtr, IntPtr.Zero, IntPtr.Zero, flag)
            ' A handle of -1 means SetupDiGetClassDevs failed. The method returns Nothing rather
            ' than an empty list.
            If hDev.ToInt64 = -1 Then Return Nothing

            NextDevice = True
            i = 0
            Do While NextDevice
                Dim devInfoData As New SP_DEVINFO_DATA
                ' SetupDiEnumDeviceInfo needs cbSize set to the structure size on every call, so a
                ' fresh structure is sized for each index.
                devInfoData.cbSize = Marshal.SizeOf(devInfoData)

                ' Indexes run 0, 1, 2 and so on. The first False return, whether the list has
                ' ended or the call failed, stops the loop.
                NextDevice = Apis.SetupDiEnumDeviceInfo(hDev, i, devInfoData)
                i += 1

                If NextDevice Then
                    Dim IsHidden As Boolean = GetDeviceStatus(CInt(devInfoData.devInst))
                    ' For Hidden, a device that still has a live devnode is skipped. All and
                    ' Present keep both kinds.
                    If present = PresentDevices.Hidden AndAlso IsHidden = False Then
                    Else
                        Dim Dev As New Device
                        'Return the device name
                        If ("{1d45f93b-8274-e5ce-1ce1-5c8b1e346082}").ToLower.Contains(devInfoData.classGuid.ToString.ToLower) = False Then
                            Dev.FriendName = GetDeviceFriendlyName(hDev, devInfoData)
                            Dev.Present = present
                            Dev.IsHidden = IsHidden
                            Dev.Sp_devinfo_data = devInfoData
                            AddDeviceInClass(listClasses, Dev)
                        End If
                    End If
                End If
            Loop

            Apis.SetupDiDestroyDeviceInfoList(hDev)
            Return listClasses
        Catch ex As Exception
        End Try

        ' Any exception is swallowed, and the caller receives Nothing, just as for an invalid
        ' handle.
        Return Nothing
    End Function

    ''' <summary>
    ''' The device is added to the first bucket whose GUID matches. A device whose class got no
    ''' bucket from FillDeviceClass is silently dropped.
    ''' </summary>
    Private Shared Sub AddDeviceInClass(ByRef listClasses As List(Of SystemDevices), CurrentDevice As Device)
        For Each cls As SystemDevices In listClasses
            If cls.ClassGuid = CurrentDevice.Sp_devinfo_data.classGuid Then
                cls.Devices.Add(CurrentDevice)
                Exit For
            End If
        Next
    End Sub

    'Fill enum classes registry
    Private Shared Sub FillDeviceClass(ByRef listClasses As List(Of SystemDevices))
        listClasses.Clear()
        ' The format "{0}" makes each dictionary value just the class name. That name is used only
        ' when SetupDiGetClassDescription gives back an empty string.
        Dim dicClass As Dictionary(Of Guid, String) = GetClassDevicesList(True, "{0}")
        For Each objCLS As Object In dicClass
            Dim TxtDescription As String = ListDevices.DeviceClassDescription(objCLS.Key)
            If TxtDescription = "" Then
                TxtDescription = objCLS.Value
            End If
            Dim CurrentClass As New SystemDevices(objCLS.Key, TxtDescription)
            listClasses.Add(CurrentClass)
        Next
    End Sub
    ''' <param name="DeviceClassGuid">Device class Guid.</param>
    ''' <returns>Device class description.</returns>
    Public Shared Function DeviceClassDescription(DeviceClassGuid As Guid) As String
        ' The description is capped at the 128-character buffer and trimmed before it is returned.
        Dim descriptionBuilder As New System.Text.StringBuilder(128)
        Dim tempRequiredSize As Integer = 0
        Apis.SetupDiGetClassDescription(DeviceClassGuid, descriptionBuilder, descriptionBuilder.Capacity, tempRequiredSize)
        Return descriptionBuilder.ToString().Trim()
    End Function

    ''' <param name="DevID">Device Id.</param>
    ''' <returns>True if the device is not present (hidden), false otherwise.</returns>
    Private Shared Function GetDeviceStatus(DevID As Integer) As Boolean
        Dim Status, ProblemNumber As UInt32
        ' Status and ProblemNumber are discarded. Only the CR_NO_SUCH_DEVINST result marks a
        ' device as hidden.
        Dim ReturnValue As CONFIGRET = Apis.CM_Get_DevNode_Status(Status, ProblemNumber, CUInt(DevID), 0)
        Return ReturnValue = CONFIGRET.CR_NO_SUCH_DEVINST
    End Function

    Private Shared Function GetDeviceFriendlyName(DeviceInfoSet As IntPtr, DeviceInfoData As SP_DEVINFO_DATA) As String

        Dim DeviceFriendlyName As New System.Text.StringBuilder("")
        DeviceFriendlyName.Capacity = 1000
        Dim LenBuffer As UInt32 = 0
        Dim RegDataType As UInt32

        ' The fallback order is the friendly name, then the device description, then the literal
        ' "<NULL>", each read into the same 1000-character buffer.
        If Not Apis.SetupDiGetDeviceRegistryProperty(DeviceInfoSet,
            DeviceInfoData, SPDRP.SPDRP_FRIENDLYNAME, RegDataType,
            DeviceFriendlyName, 1000, LenBuffer) Then

            'SPRDP_FRIENDLYNAME fails for some devices
            'try SPRDP_DEVICEDESC
            If Not Apis.SetupDiGetDeviceRegistryProperty(DeviceInfoSet,
                DeviceInfoData, SPDRP.SPDRP_DEVICEDESC, RegDataType,
                DeviceFriendlyName, 1000, LenBuffer) Then

                'If both fail show our error.
                DeviceFriendlyName = New System.Text.StringBuilder("<NULL>")
            End If
        End If
        Return DeviceFriendlyName.ToString
    End Function


    ''' <summary>
    ''' Get the device classes that contain devices.
    ''' </summary>
    ''' <returns>Dictionnary of ClassGuid, ClassName.</returns>
    Public Shared Function GetClassDevicesList(Optional allDevices As Boolean = False,
                                           Optional TextFormat As String = "ClassName={0}, Description={1}"
                                           ) As Dictionary(Of Guid, String)

        Dim pairs As Dictionary(Of Guid, String) = New Dictionary(Of Guid, String)
        Dim ClassName As New System.Text.StringBuilder()
        Dim ClassDescription As New System.Text.StringBuilder()
        Dim ReturnValue As Int32
        Dim DevicePresent As Boolean = False
        Dim classGuid As Guid = Guid.Empty
        Dim ClassIndex As UInt32 = 0
        ' Return codes -2 and -3 skip the current index but keep enumerating. Only -1 ends the
        ' loop.
        While True
            ReturnValue = EnumDeviceClass(ClassIndex, ClassName, ClassDescription, DevicePresent, classGuid)
            If ReturnValue = -1 Then Exit While
            ClassIndex += 1UI
            If ReturnValue = 0 Then
                If DevicePresent Then
                    ' Dictionary.Add throws if the same class GUID were enumerated twice.
                    pairs.Add(classGuid, String.Format(TextFormat, ClassName, ClassDescription))
                End If
            End If
        End While
        Return pairs
    End Function

    ''' <summary>
    ''' Get the next class.
    ''' </summary>
    ''' <param name="ClassIndex">Current class to save.</param>
    ''' <param name="ClassName">Return a ClassName.</param>
    ''' <param name="ClassDescription">Return a ClassDescription, found after.</param>
    ''' <param name="DevicePresent">True if a device is present in this class.</param>
    ''' <returns>-1 : If there are no more classes, 
    ''' -2 : If the default result was returned, 
    ''' -3 : If there was an error, 
    '''  0 : If successful.</returns>
    Private Shared Function EnumDeviceClass(
            ClassIndex As UInt32,
            ByRef ClassName As System.Text.StringBuilder,
            ByRef ClassDescription As System.Text.StringBuilder,
            ByRef DevicePresent As Boolean,
            ByRef ClassGuid As Guid) As Int32

        'First, empty the result
        ClassGuid = Guid.Empty
        ' Status 1 and 37 are mapped below to the default and end-of-list results.
        Dim ReturnValue As UInt32 = Apis.CM_Enumerate_Classes(
            ClassIndex, ClassGuid, 0)
        ClassName = New System.Text.StringBuilder("")
        DevicePresent = False

        If ReturnValue = 1 Then
            'Default result
            Return -2
        ElseIf ReturnValue = 37 Then
            'No more classes
            Return -1
        ElseIf ReturnValue <> 0 Then
            'An error occurred
            Return -3
        End If

        'Return the device name
        ClassName = GetClassDescriptionByGuid(ClassGuid)


        ' When the class key opens, DevicePresent becomes True. The open key is then read and
        ' closed here, so it must not be used after this function.
        Dim Key As IntPtr = System.IntPtr.Zero
        If HasClassDevices(ClassGuid, Key) = False Then
            'The class contains no devices
            Return 0
        End If

        'Now that a device is present
        'Get the class description from the registry
        DevicePresent = True
        ClassDescription = GetClassDescription(Key)
        Apis.RegCloseKey(Key)

        'Ok, return success
        Return 0
    End Function

    Private Shared Function GetClassDescription(KeyClass As IntPtr) As System.Text.StringBuilder
        Dim RequiredSize As UInt32 = 1000
        Dim Description As New System.Text.StringBuilder("")
        Description.Capacity = 1000
        ' Passing Nothing as the subkey reads the key's default value. Any nonzero status yields
        ' an empty description.
        If Apis.RegQueryValueA(KeyClass, Nothing, Description,
            RequiredSize) <> 0 Then
            Description = New System.Text.StringBuilder("")
        End If
        Return Description
    End Function

    Private Shared Function HasClassDevices(ClassGuid As Guid, ByRef KeyClass As IntPtr) As Boolean
        ' A returned handle of zero or less is treated as no class key, and HasClassDevices then
        ' reports False.
        KeyClass = Apis.SetupDiOpenClassRegKeyExA(
            ClassGuid, &H2000000UI, 1, System.IntPtr.Zero, 0)
        If KeyClass.ToInt32 <= 0 Then
            'The class has no device plugged in, 
            Return False
        End If
        Return True
    End Function
    Private Shared Function GetClassDescriptionByGuid(ByVal classGuid As Guid) As System.Text.StringBuilder
        Dim saveSize As UInt32 = 0
        Dim className As New System.Text.StringBuilder("")

        ' This is a two-call pattern. The first call, with zero capacity, only reports the
        ' required size in saveSize, and the second fills a buffer of that size. A size of 0
        ' returns an empty builder.
        className.Capacity = 0
        'Get The size to allocate
        Apis.SetupDiGetClassDescription(classGuid, className,
            saveSize, saveSize)
        If saveSize > 0 Then
            className.Capacity = saveSize

            Apis.SetupDiGetClassDescription(classGuid, className,
               saveSize, saveSize)

        End If
        Return className
    End Function

#Region "Hidden Device Remover"
    ''' <param name="DevID">Device Id.</param>
    ''' <param name="DevClassGuid">Device Guid.</param>
    ''' <returns>-1 if failed or 0 if success.</returns>
    Public Shared Function RemoveDevice(DevID As Integer, DevClassGuid As Guid) As Integer
        Try
            Dim flag As UInt32 = GetClassDevsFlags.AllClasses
            Dim hDev As IntPtr
            Dim NextDevice As Boolean
            Dim guid As Guid = Guid.Empty
            ' No Present flag is passed, so devices that are no longer attached can be matched and
            ' removed.
            hDev = Apis.SetupDiGetClassDevs(guid, IntPtr.Zero, IntPtr.Zero, flag)
            If hDev.ToInt64 = -1 Then Return -1

            NextDevice = True
            Dim i As UInt32 = 0
            Do While NextDevice
                Dim devInfoData As New SP_DEVINFO_DATA
                devInfoData.cbSize = Marshal.SizeOf(devInfoData)

                NextDevice = Apis.SetupDiEnumDeviceInfo(hDev, i, devInfoData)
                i += 1

                If NextDevice Then
                    ' Both the devnode handle and the class GUID must match. Enumeration continues
                    ' after a match.
                    If devInfoData.devInst = DevID AndAlso devInfoData.classGuid = DevClassGuid Then
                        ' The list is destroyed before throwing, because the Win32Exception is
                        ' caught below and turned into -1.
                        If Not Apis.SetupDiCallClassInstaller(DIF_REMOVE, hDev, devInfoData) Then
                            Apis.SetupDiDestroyDeviceInfoList(hDev)
                            Throw New System.ComponentModel.Win32Exception(Marshal.GetLastWin32Error)
                        End If
                    End If
                End If
            Loop

            Apis.SetupDiDestroyDeviceInfoList(hDev)
            ' 0 is returned whether or not any device matched.
            Return 0
        Catch ex As Exception
        End Try
        Return -1
    End Function
#End Region
End Class
