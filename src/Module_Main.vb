''' <summary>
''' Starts the program and supports it. It opens MainForm on the UI thread, keeps the backup-driver
''' folder setting as a string value under the HKCU key named by configKeyName, and wraps one device
''' property as a name, type and value. PropertyKeyInfo.ValueString turns that value into display
''' text chosen by its DevPropTypes tag, and decodes certain 32-bit and binary properties into enum
''' names picked by property name.
''' </summary>
Module Module_Main
    ''' <summary>
    ''' The HKCU key that holds the program's settings.
    ''' </summary>
    Friend Const configKeyName As String = "Software\DeviceManager"

    Sub Main()
        ' Application.Run blocks until MainForm closes, so Main ends when the form does.
        Application.Run(New MainForm)
    End Sub
End Module

Public Class MyClsRegConfig
    ''' <summary>
    ''' Both accessors go through the W10MPCL OperateRegistry helpers using the value name
    ''' Backup_Directory, and the getter also passes Application.StartupPath.
    ''' </summary>
    Public Shared Property BackupDriverDirectory() As String
        Get
            Return W10MPCL.OperateRegistry.REG_SZ_GetValue(Microsoft.Win32.Registry.CurrentUser, configKeyName, "Backup_Directory", Application.StartupPath)
        End Get
        Set(ByVal Value As String)
            W10MPCL.OperateRegistry.REG_SZ_SetValue(Microsoft.Win32.Registry.CurrentUser, configKeyName, "Backup_Directory", Value, False)
        End Set
    End Property
End Class

#Region "From ManagerDevices"
''' <summary>
''' Instances are immutable once constructed. ToString returns only the name, so list controls show
''' property names.
''' </summary>
Public Class PropertyKeyInfo
    Private _Name As String
    Private _Type As DevPropTypes
    Private _Value As Object

    Public Sub New(pname As String, ptype As DevPropTypes, pvalue As Object)
        _Name = pname
        _Type = ptype
        _Value = pvalue
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return _Name
        End Get
    End Property

    Public ReadOnly Property Type As DevPropTypes
        Get
            Return _Type
        End Get
    End Property

    Public ReadOnly Property Value As Object
        Get
            Return _Value
        End Get
    End Property

    ''' <summary>
    ''' A value of Nothing always gives an empty string. Each case casts _Value to the CLR type that
    ''' the tag implies, so a value stored with a different type would throw here.
    ''' </summary>
    Public Function ValueString() As String
        Dim result As String = ""
        If _Value IsNot Nothing Then
            Select Case _Type
                Case DevPropTypes.TYPE_BOOLEAN
                    result = CType(_Value, Boolean).ToString
                Case DevPropTypes.TYPE_FILETIME
                    result = CType(_Value, DateTime).ToString
                Case DevPropTypes.TYPE_GUID
                    result = CType(_Value, Guid).ToString
                Case DevPropTypes.TYPE_SECURITY_DESCRIPTOR
                    result = ""
                Case DevPropTypes.TYPE_SECURITY_DESCRIPTOR_STRING
                    result = _Value.ToString
                Case DevPropTypes.TYPE_STRING
                    result = _Value.ToString
                Case DevPropTypes.TYPE_STRING_LIST
                    result = String.Join(",", CType(_Value, List(Of String)))
                Case DevPropTypes.TYPE_UINT32
                    Dim val As UInt32 = CUInt(_Value)
                    Dim hexaStr As String = ""
                    ' Every enum member whose bits are all set in val is listed, including a
                    ' zero-valued member if one exists. For example, val = &H30 prints as "30"
                    ' followed by the names.
                    If _Name = "DEVPKEY_Device_Capabilities" Then
                        Dim lst As New List(Of String)
                        For Each itm As DevCapabilityFlags In [Enum].GetValues(GetType(DevCapabilityFlags))
                            If (val And itm) = itm Then
                                lst.Add(itm.ToString)
                            End If
                        Next
                        hexaStr = " " + String.Join(",", lst)
                    ElseIf _Name = "DEVPKEY_Device_ConfigFlags" Then
                        Dim lst As New List(Of String)
                        For Each itm As DevNodeStatusFlags In [Enum].GetValues(GetType(DevNodeStatusFlags))
                            ' Masking with UInteger.MaxValue keeps the comparison within 32 bits.
                            If (val And itm) = (itm And UInteger.MaxValue) Then
                                lst.Add(itm.ToString)
                            End If
                        Next
                        hexaStr = " " + String.Join(",", lst)
                    ElseIf _Name = "DEVPKEY_Device_ProblemCode" Then
                        ' If no member equals val, GetName returns Nothing and only a trailing
                        ' space is appended.
                        hexaStr = " " + [Enum].GetName(GetType(DevProblemCodeFlags), val)
                    End If
                    result = val.ToString("X") + hexaStr
                Case DevPropTypes.TYPE_BINARY
                    If Name = "DEVPKEY_Device_PowerData" Then
                        ' Special case for DEVPKEY_Device_PowerData
                        Dim dat As Byte() = CType(_Value, Byte())
                        Dim printList As New List(Of Integer)
                        ' The bytes are read as Int32 words, stopping one word short of the end. A
                        ' 56-byte array gives i = 0 to 48, which is 13 words at indexes 0 to 12.
                        ' Index 12 is read below, so fewer than 52 bytes would throw.
                        For i As Integer = 0 To dat.Length - 5 Step 4
                            printList.Add(BitConverter.ToInt32(dat, i))
                        Next
                        Dim valStr As New System.Text.StringBuilder
                        ' Word 1 is named as a power state, word 2 as a capability mask, and words
                        ' 7 through 12 are each named as power states.
                        valStr.Append("DeviceState=" & [Enum].GetName(GetType(DEVICE_POWER_STATE), printList(1)))
                        ' Save DeviceCaps as string
                        Dim cap As New List(Of String)
                        For Each itm As POWER_DEVICE_CAPS In [Enum].GetValues(GetType(POWER_DEVICE_CAPS))
                            If (printList(2) And itm) = itm Then
                                cap.Add(itm.ToString)
                            End If
                        Next
                        valStr.Append(" DeviceCAPS=" & String.Join(",", cap))
                        ' Save DeviceWakeMask as string
                        Dim DeviceWakeMask As New List(Of String)
                        For count As Integer = 7 To 12
                            DeviceWakeMask.Add([Enum].GetName(GetType(DEVICE_POWER_STATE), printList(count)))
                        Next
                        valStr.Append(" DeviceWakeMask=" & String.Join(",", DeviceWakeMask))
                        result = valStr.ToString
                    Else
                        Dim dat As Byte() = CType(_Value, Byte())
                        Dim lst As New List(Of String)
                        For Each itm As Byte In dat
                            ' Bytes are printed in hex without padding, so {&H0A, &HFF} becomes
                            ' "A,FF".
                            lst.Add(itm.ToString("X"))
                        Next
                        result = String.Join(",", lst)
                    End If
                Case Else
                    result = ""
            End Select
        End If
        Return result
    End Function

    Public Overrides Function ToString() As String
        Return _Name
    End Function
End Class
#End Region
