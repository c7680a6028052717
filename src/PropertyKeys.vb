''' <summary>
''' Definições das propriedades dos dispositivos
''' </summary>
Public Class PropertyKeys

#Region " Constants "
    ''' <summary>
    ''' Every key below is the pair of a GUID and a property number, and many keys share the GUIDs
    ''' in this region. The same number under two different GUIDs names two unrelated properties, so
    ''' changing one digit here re-targets every key that uses the field. The type initializer sets
    ''' these Shared fields before any property of the class can run, so the getters below always
    ''' see them filled in.
    ''' </summary>
    Private Shared Device1_Guid As New Guid(&HA45C254EUI, &HDF1CUS, &H4EFDUS, &H80, &H20, &H67, &HD1, &H46, &HA8, &H50, &HE0)
    ''' <summary>
    ''' Device2_Guid keys use numbers 2 through 11 with no gaps. A new key on this GUID has to start
    ''' at 12.
    ''' </summary>
    Private Shared Device2_Guid As New Guid(&H4340A6C5UI, &H93FAUS, &H4706US, &H97, &H2C, &H7B, &H64, &H80, &H8, &HA5, &HA7)
    ''' <summary>
    ''' Without the UI and US suffixes, Visual Basic types &amp;HA8B865DD as Integer and &amp;H2E3DS
    ''' as Short. This call therefore uses the Guid(Integer, Short, Short, Byte...) overload. The
    ''' bit pattern matches the unsigned spelling used for Device1_Guid, so either form yields the
    ''' identical Guid.
    ''' </summary>
    Private Shared Driver_Guid As New Guid(&HA8B865DD, &H2E3DS, &H4094S, &HAD, &H97, &HE5, &H93, &HA7, &HC, &H75, &HD6)
    ''' <summary>
    ''' OptDriver_Guid keys use numbers 2 through 7, in order from Model to Branding_icon.
    ''' </summary>
    Private Shared OptDriver_Guid As New Guid(&HCF73BB51, &H3ABFS, &H44A2S, &H85, &HE0, &H9A, &H3D, &HC7, &HA1, &H21, &H32)
    ''' <summary>
    ''' DeviceClass_Guid carries class-wide settings under the same numbers that Device1_Guid uses
    ''' for the per-device setting. For example, 19 and 20 are upper and lower filters on both
    ''' GUIDs, so only the GUID tells a class key from a device key.
    ''' </summary>
    Private Shared DeviceClass_Guid As New Guid(&H4321918BUI, &HF69EUS, &H470DUS, &HA5, &HDE, &H4D, &H88, &HC7, &H5A, &HD2, &H4B)
    ''' <summary>
    ''' DeviceClass2_Guid keys use numbers 2 through 13 with no gaps.
    ''' </summary>
    Private Shared DeviceClass2_Guid As New Guid(&H259ABFFC, &H50A7S, &H47CES, &HAF, &H8, &H68, &HC9, &HA7, &HD7, &H33, &H66)
    ''' <summary>
    ''' Device_instance_path writes these same GUID digits inline rather than using this field. That
    ''' key shares the GUID with the DeviceDisplay keys and is told apart only by its number,
    ''' &amp;H100.
    ''' </summary>
    Private Shared DeviceDisplay_Guid As New Guid(&H78C34FC8, &H104AS, &H4ACAS, &H9E, &HA4, &H52, &H4D, &H52, &H99, &H6E, &H57)
    ''' <summary>
    ''' PciDevice_Guid and PciRootBus_Guid both start their numbering at 1, so number 1 names a
    ''' different property under each. Mixing up the two fields changes which property a key names,
    ''' and the compiler does not catch it.
    ''' </summary>
    Private Shared PciDevice_Guid As New Guid(&H3AB22E31UI, &H8264US, &H4B4EUS, &H9A, &HF5, &HA8, &HD2, &HD8, &HE3, &H3E, &H62)
    ''' <summary>
    ''' PciRootBus_Guid keys run from 1 to 18 across the two PCI regions at the end of the class.
    ''' The split between those regions does not restart the numbering.
    ''' </summary>
    Private Shared PciRootBus_Guid As New Guid(&HD817FC28, &H793ES, &H4B9ES, &H99, &H70, &H46, &H9D, &H8B, &HE6, &H30, &H73)

#End Region


    ''' <summary>
    ''' The last date and time that this device was removed from the system.
    ''' </summary>
    ''' <remarks>
    '''This property is only valid for devices with a status of DEVICE_STATUS_REMOVED. 
    '''</remarks>
    Public Shared ReadOnly Property Last_removal_date As DEVPROPKEY
        Get
            ' Each getter builds a new DEVPROPKEY every time it is read; nothing in this class is
            ' cached. The inline GUID here is repeated digit for digit in Is_connected and
            ' Last_arrival_date. Editing one copy without the others would split the three keys
            ' onto different GUIDs.
            Return New DEVPROPKEY(New Guid(&H83DA6326UI, &H97A6US, &H4088US, &H94, &H53, &HA1, &H23, &H94, &H39, &HD, &H91), 103)
        End Get
    End Property

    ''' <summary>
    ''' True if device is connected; false otherwise
    ''' </summary>
    ''' <remarks>
    '''If the device has already been removed from the system, this property is FALSE.
    '''</remarks>
    Public Shared ReadOnly Property Is_connected As DEVPROPKEY
        Get
            ' Number 15 sits on the same inline GUID as 102 and 103. Numbers under one GUID need
            ' not be contiguous, so a gap here does not mean a key is free to add.
            Return New DEVPROPKEY(New Guid(&H83DA6326UI, &H97A6US, &H4088US, &H94, &H53, &HA1, &H23, &H94, &H39, &HD, &H91), 15)
        End Get
    End Property

    ''' <summary>
    '''The last date and time that this device 
    ''' arrived (was enumerated) in the system.
    ''' </summary>
    ''' <remarks>
    '''This property is only valid for devices having a status of Not DEVICE_STATUS_REMOVED. 
    '''</remarks>
    Public Shared ReadOnly Property Last_arrival_date As DEVPROPKEY
        Get
            ' Last_arrival_date (102) and Last_removal_date (103) differ only in their property
            ' number.
            Return New DEVPROPKEY(New Guid(&H83DA6326UI, &H97A6US, &H4088US, &H94, &H53, &HA1, &H23, &H94, &H39, &HD, &H91), 102)
        End Get
    End Property

    ''' <summary>
    ''' Localized device name
    '''</summary>
    ''' <remarks>
    '''This property is not guaranteed to be present on all localized Windows SKUs.
    ''' </remarks>
    Public Shared ReadOnly Property Display_name As DEVPROPKEY
        Get
            ' This inline GUID appears nowhere else in the class. Display_name is the only key
            ' built on it.
            Return New DEVPROPKEY(New Guid(&HB725F130, &H47EFS, &H101AS, &HA5, &HF1, &H2, &H60, &H8C, &H9E, &HEB, &HAC), 10)
        End Get
    End Property

    ''' <summary>
    '''  Device description
    '''</summary>
    ''' <remarks>
    '''DEVPKEY_Device_DeviceDesc  
    '''This corresponds to an SPDRP_DEVICEDESC with DICS_FLAG_GLOBAL in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Device_description As DEVPROPKEY
        Get
            ' Device1_Guid keys run from 2 up to 38 in the order listed. Numbers 5, 7 and 8 are
            ' not used in this class, and every other number in the range is already taken.
            Return New DEVPROPKEY(Device1_Guid, 2)
        End Get
    End Property

    ''' <summary>
    ''' Hardware IDs
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_HARDWAREID with DICS_FLAG_GLOBAL in a Device Information Set. 
    '''</remarks>
    Public Shared ReadOnly Property Hardware_Ids As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 3)
        End Get
    End Property

    ''' <summary>
    '''  Compatible IDs
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_COMPATIBLEIDS with DICS_FLAG_GLOBAL in a Device Information Set. 
    '''</remarks>
    Public Shared ReadOnly Property Compatible_Ids As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 4)
        End Get
    End Property

    ''' <summary>
    ''' Service
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_SERVICE with DICS_FLAG_GLOBAL in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Service As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 6)
        End Get
    End Property

    ''' <summary>
    ''' Class  of the device
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_CLASS with DICS_FLAG_GLOBAL in a Device Information Set.When an application retrieves this property, such as with SetupDiGetDeviceProperty or 
    '''IoGetDeviceProperty, the Plug and Play Manager returns a string that represents the name of the device's class. For example, "Mouse" or "DiskDrive." 
    '''</remarks>
    Public Shared ReadOnly Property _Class As DEVPROPKEY
        Get
            ' Class is a reserved word in Visual Basic, so the property carries a leading
            ' underscore. Callers write PropertyKeys._Class.
            Return New DEVPROPKEY(Device1_Guid, 9)
        End Get
    End Property

    ''' <summary>
    ''' Class GUID
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_CLASSGUID with DICS_FLAG_GLOBAL in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Class_Guid As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 10)
        End Get
    End Property

    ''' <summary>
    '''Driver name
    '''</summary>
    ''' <remarks>
    '''DEVPKEY_Device_Driver  
    '''This corresponds to the DriverName registry value associated with the device's devnode.
    '''This corresponds to an SPDRP_DRIVER with DICS_FLAG_GLOBAL in a Device Information Set. 
    '''</remarks>
    Public Shared ReadOnly Property Driver_key As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 11)
        End Get
    End Property

    ''' <summary>
    ''' Config flags
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_CONFIGFLAGS with DICS_FLAG_GLOBAL in a Device Information Set.
    ''' </remarks>
    Public Shared ReadOnly Property Config_Flags As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 12)
        End Get
    End Property

    ''' <summary>
    ''' Manufacturer name
    ''' </summary>
    ''' <remarks>
    ''' DEVPKEY_Device_Manufacturer   
    '''This corresponds to the name of the manufacturer, as specified in the INF file.
    '''This corresponds to an SPDRP_MFG with DICS_FLAG_GLOBAL in a Device Information Set.
    ''' </remarks>
    Public Shared ReadOnly Property Manufacturer As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 13)
        End Get
    End Property

    ''' <summary>
    ''' Friendly name of device
    ''' </summary>
    ''' <remarks>
    ''' DEVPKEY_Device_FriendlyName  
    '''This corresponds to an SPDRP_FRIENDLYNAME with DICS_FLAG_GLOBAL in a Device Information Set.
    ''' </remarks>
    Public Shared ReadOnly Property Friendly_name As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 14)
        End Get
    End Property

    ''' <summary>
    ''' Physical location of the device
    ''' </summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_LOCATION_INFORMATION with DICS_FLAG_GLOBAL in a Device Information Set.
    ''' </remarks>
    Public Shared ReadOnly Property Location_information As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 15)
        End Get
    End Property

    ''' <summary>
    ''' Physical Device Object (PDO) name
    ''' </summary>
    ''' <remarks>
    ''' DEVPKEY_Device_PDOName  
    ''' This corresponds to an SPDRP_PHYSICAL_DEVICE_OBJECT_NAME with DICS_FLAG_GLOBAL in a Device Information Set.
    ''' </remarks>
    Public Shared ReadOnly Property Physical_Device_Object_name As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 16)
        End Get
    End Property

    ''' <summary>
    '''Device capability flags
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_CAPABILITIES with DICS_FLAG_GLOBAL in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Capabilities As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 17)
        End Get
    End Property

    ''' <summary>
    '''Device UINumber
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_UI_NUMBER with DICS_FLAG_GLOBAL in a Device Information Set. 
    '''</remarks>
    Public Shared ReadOnly Property UI_number As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 18)
        End Get
    End Property

    ''' <summary>
    ''' Device upper filters
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_UPPERFILTERS with DICS_FLAG_GLOBAL in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Upper_filters As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 19)
        End Get
    End Property

    ''' <summary>
    ''' Device lower filters
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_LOWERFILTERS with DICS_FLAG_GLOBAL in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Lower_filters As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 20)
        End Get
    End Property

    ''' <summary>
    ''' Device bus type
    ''' </summary>
    Public Shared ReadOnly Property Bus_type_Guid As DEVPROPKEY
        Get
            ' This is number 21 on Device1_Guid, the same GUID as the SPDRP-based keys around it.
            Return New DEVPROPKEY(Device1_Guid, 21)
        End Get
    End Property

    ''' <summary>
    ''' Legacy bus type
    '''</summary>
    ''' <remarks>
    ''' DEVPKEY_Device_LegacyBusType   
    '''This corresponds to an SPDRP_LEGACYBUSTYPE with DICS_FLAG_GLOBAL in a Device Information Set.  
    '''</remarks>
    Public Shared ReadOnly Property Legacy_bus_type As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 22)
        End Get
    End Property

    ''' <summary>
    ''' Bus number
    ''' </summary>
    ''' <remarks>
    ''' DEVPKEY_Device_BusNumber   
    '''This corresponds to an SPDRP_BUSNUMBER with DICS_FLAG_GLOBAL in a Device Information Set.
    ''' </remarks>
    Public Shared ReadOnly Property Bus_number As DEVPROPKEY
        Get
            ' Bus_number (23) and Legacy_bus_type (22) are neighbouring numbers on Device1_Guid.
            ' Swapping them names the other property without any compile error.
            Return New DEVPROPKEY(Device1_Guid, 23)
        End Get
    End Property

    ''' <summary>
    ''' Enumerator  name
    ''' </summary>
    ''' <remarks>
    ''' DEVPKEY_Device_EnumeratorName  
    ''' </remarks>
    Public Shared ReadOnly Property Enumerator As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 24)
        End Get
    End Property

    ''' <summary>
    ''' Security
    '''</summary>
    ''' <remarks>
    ''' This corresponds to an SPDRP_SECURITY with DICS_FLAG_GLOBAL in a Device Information Set.
    ''' contain the security descriptor.
    ''' </remarks>
    Public Shared ReadOnly Property Security As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 25)
        End Get
    End Property

    ''' <summary>
    ''' Security SDS
    '''</summary>
    ''' <remarks>
    ''' This corresponds to an SPDRP_SECURITY_SDS with DICS_FLAG_GLOBAL in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Security_SDS As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 26)
        End Get
    End Property

    ''' <summary>
    ''' Device type
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_DEVTYPE with DICS_FLAG_GLOBAL in a Device Information Set. 
    '''</remarks>
    Public Shared ReadOnly Property Device_type As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 27)
        End Get
    End Property

    ''' <summary>
    ''' Device exclusive
    ''' </summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_EXCLUSIVE with DICS_FLAG_GLOBAL in a Device Information Set.
    ''' </remarks>
    Public Shared ReadOnly Property Exclusive As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 28)
        End Get
    End Property

    ''' <summary>
    ''' Device characteristics
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_CHARACTERISTICS with DICS_FLAG_GLOBAL in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Characteristics As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 29)
        End Get
    End Property

    ''' <summary>
    ''' Device address
    ''' </summary>
    ''' <remarks>
    ''' DEVPKEY_Device_Address   
    ''' The DEVPKEY_Device_Address property is bus-specific.
    '''</remarks>
    Public Shared ReadOnly Property Address As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 30)
        End Get
    End Property

    ''' <summary>
    '''UI number description format
    ''' </summary>
    ''' <remarks>
    ''' DEVPKEY_Device_UINumberDescFormat  
    ''' Undocumented
    ''' </remarks>
    Public Shared ReadOnly Property UI_number_description_format As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 31)
        End Get
    End Property

    ''' <summary>
    ''' Device power data
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_DEVICE_POWER_DATA with DICS_FLAG_GLOBAL in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Power_data As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 32)
        End Get
    End Property

    ''' <summary>
    ''' Device removal policy
    '''</summary>
    ''' <remarks>
    '''DEVPKEY_Device_RemovalPolicy  
    '''This corresponds to an SPDRP_REMOVAL_POLICY with DICS_FLAG_GLOBAL in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Removal_policy As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 33)
        End Get
    End Property

    ''' <summary>
    '''Device removal policy (default)
    ''' </summary>
    ''' <remarks>
    ''' This corresponds to an SPDRP_REMOVAL_POLICY_HW_DEFAULT with DICS_FLAG_GLOBAL in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Removal_policy_default As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 34)
        End Get
    End Property

    ''' <summary>
    '''Device removal policy (override)
    '''</summary>
    ''' <remarks>
    ''' This corresponds to an SPDRP_REMOVAL_POLICY_OVERRIDE in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Removal_policy_override As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 35)
        End Get
    End Property

    ''' <summary>
    ''' Device install state
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_INSTALL_STATE with DICS_FLAG_GLOBAL in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Install_state As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 36)
        End Get
    End Property

    ''' <summary>
    ''' Device location paths
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_LOCATION_PATHS with DICS_FLAG_GLOBAL in a Device Information Set.
    ''' </remarks>
    Public Shared ReadOnly Property Location_paths As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 37)
        End Get
    End Property

    ''' <summary>
    ''' Base container Id
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPDRP_BASE_CONTAINERID with DICS_FLAG_GLOBAL in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Override_container_Id As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device1_Guid, 38)
        End Get
    End Property

    ''' <summary>
    ''' Device status
    '''</summary>
    ''' <remarks>
    '''This corresponds to the Status returned by CM_Get_DevNode_Status
    '''</remarks>
    Public Shared ReadOnly Property Status As DEVPROPKEY
        Get
            ' Status and Problem_code are numbers 2 and 3 on Device2_Guid. They are read as two
            ' separate keys even though the remarks tie both to one CM_Get_DevNode_Status result.
            Return New DEVPROPKEY(Device2_Guid, 2)
        End Get
    End Property

    ''' <summary>
    ''' Device problem code
    '''</summary>
    ''' <remarks>
    '''This corresponds to the ProblemNumber returned by CM_Get_DevNode_Status
    '''</remarks>
    Public Shared ReadOnly Property Problem_code As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device2_Guid, 3)
        End Get
    End Property

    ''' <summary>
    ''' Device ejection relations
    '''</summary>
    Public Shared ReadOnly Property Ejection_relations As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device2_Guid, 4)
        End Get
    End Property

    ''' <summary>
    ''' Device removal relations
    ''' </summary>
    Public Shared ReadOnly Property Removal_relations As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device2_Guid, 5)
        End Get
    End Property

    ''' <summary>
    '''Device power relations
    ''' </summary>
    Public Shared ReadOnly Property Power_relations As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device2_Guid, 6)
        End Get
    End Property

    ''' <summary>
    ''' Device bus relations
    '''</summary>
    Public Shared ReadOnly Property Bus_relations As DEVPROPKEY
        Get
            ' The four relation keys take numbers 4 through 7 in the order ejection, removal,
            ' power, bus.
            Return New DEVPROPKEY(Device2_Guid, 7)
        End Get
    End Property

    ''' <summary>
    '''Parent device
    '''</summary>
    ''' <remarks>
    '''This corresponds to the DevNode parent documented for the Device Tree terminology.
    '''</remarks>
    Public Shared ReadOnly Property Parent As DEVPROPKEY
        Get
            ' Parent, Children and Siblings take numbers 8, 9 and 10 on Device2_Guid.
            Return New DEVPROPKEY(Device2_Guid, 8)
        End Get
    End Property

    ''' <summary>
    ''' Device children
    ''' </summary>
    ''' <remarks>
    '''This corresponds to the DevNode child documented for the Device Tree terminology.
    '''</remarks>
    Public Shared ReadOnly Property Children As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device2_Guid, 9)
        End Get
    End Property

    ''' <summary>
    ''' Device siblings
    '''</summary>
    ''' <remarks>
    '''This corresponds to the DevNode sibling documented for the Device Tree terminology.
    '''</remarks>
    Public Shared ReadOnly Property Siblings As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device2_Guid, 10)
        End Get
    End Property

    ''' <summary>
    ''' Bluetooth device transport relations
    '''</summary>
    Public Shared ReadOnly Property Transport_relations As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Device2_Guid, 11)
        End Get
    End Property

    ''' <summary>
    ''' Devices detected by a driver, which are to be reported back to Plug and Play
    '''</summary>
    ''' <remarks>
    ''' This property is used internally and should not be accessible by non-inbox components.
    '''</remarks>
    Public Shared ReadOnly Property Detected_device_reported_by_driver As DEVPROPKEY
        Get
            ' This inline GUID is written out twice, here with number 2 and in Device_Legacy with
            ' number 3. The two copies must stay identical.
            Return New DEVPROPKEY(New Guid(&H80497100UI, &H8C73US, &H48B9US, &HAA, &HD9, &HCE, &H38, &H7E, &H19, &HC5, &H6E), 2)
        End Get
    End Property

    ''' <summary>
    '''Legacy device
    '''</summary>
    ''' <remarks>
    ''' DEVPKEY_Device_Legacy   
    '''</remarks>
    Public Shared ReadOnly Property Device_Legacy As DEVPROPKEY
        Get
            Return New DEVPROPKEY(New Guid(&H80497100UI, &H8C73US, &H48B9US, &HAA, &HD9, &HCE, &H38, &H7E, &H19, &HC5, &H6E), 3)
        End Get
    End Property

    ''' <summary>
    ''' This key value is composed of the Enumerator\Bus\InstanceID
    '''</summary>
    ''' <remarks>
    ''' Internal use only
    ''' </remarks>
    Public Shared ReadOnly Property Device_instance_path As DEVPROPKEY
        Get
            ' The inline GUID has the same digits as DeviceDisplay_Guid. &H100 is 256, well above
            ' the 68 to 101 used by the DeviceDisplay keys, so the two sets of numbers do not
            ' collide.
            Return New DEVPROPKEY(New Guid(&H78C34FC8, &H104AS, &H4ACAS, &H9E, &HA4, &H52, &H4D, &H52, &H99, &H6E, &H57), &H100)
        End Get
    End Property

    ''' <summary>
    ''' Container Id 
    '''</summary>
    Public Shared ReadOnly Property Container_Id As DEVPROPKEY
        Get
            Return New DEVPROPKEY(New Guid(&H8C7ED206, &H3F8AS, &H4827S, &HB3, &HAB, &HAE, &H9E, &H1F, &HAE, &HFC, &H6C), 2)
        End Get
    End Property

    ''' <summary>
    ''' The Model Id for this device
    ''' </summary>
    ''' <remarks>
    ''' This is a Guid value.
    ''' </remarks>
    Public Shared ReadOnly Property Model_Id As DEVPROPKEY
        Get
            ' This inline GUID is repeated in Model_Id, Friendly_name_attributes,
            ' Manufacturer_attributes and Device_Node_not_indicative_of_device_presence, with
            ' numbers 2 through 5. All four copies must match.
            Return New DEVPROPKEY(New Guid(&H80D81EA6, &H7473S, &H4B0CS, &H82, &H16, &HEF, &HC1, &H1A, &H2C, &H4C, &H8B), 2)
        End Get
    End Property

    ''' <summary>
    ''' Attributes for the device's friendly name
    ''' </summary>
    ''' <remarks>
    ''' This is a UInt32 value
    ''' </remarks>
    Public Shared ReadOnly Property Friendly_name_attributes As DEVPROPKEY
        Get
            Return New DEVPROPKEY(New Guid(&H80D81EA6, &H7473S, &H4B0CS, &H82, &H16, &HEF, &HC1, &H1A, &H2C, &H4C, &H8B), 3)
        End Get
    End Property

    ''' <summary>
    ''' Attributes for the device's manufacturer
    ''' </summary>
    ''' <remarks>
    ''' This is a UInt32 value
    ''' </remarks>
    Public Shared ReadOnly Property Manufacturer_attributes As DEVPROPKEY
        Get
            Return New DEVPROPKEY(New Guid(&H80D81EA6, &H7473S, &H4B0CS, &H82, &H16, &HEF, &HC1, &H1A, &H2C, &H4C, &H8B), 4)
        End Get
    End Property

    ''' <summary>
    ''' True if the device node is present only for information purposes
    ''' </summary>
    ''' <remarks>
    ''' This is a Boolean value 
    ''' </remarks>
    Public Shared ReadOnly Property Device_Node_not_indicative_of_device_presence As DEVPROPKEY
        Get
            Return New DEVPROPKEY(New Guid(&H80D81EA6, &H7473S, &H4B0CS, &H82, &H16, &HEF, &HC1, &H1A, &H2C, &H4C, &H8B), 5)
        End Get
    End Property

    ''' <summary>
    '''A zero-based integer that identifies a proximity domain to which a device belongs
    ''' </summary>
    ''' <remarks>
    ''' This is a UInt32 value
    ''' </remarks>
    Public Shared ReadOnly Property Numa_proximity_domain As DEVPROPKEY
        Get
            ' This inline GUID is repeated across four keys with numbers 1 through 4. It is the
            ' only inline GUID in the class whose numbering starts at 1.
            Return New DEVPROPKEY(New Guid(&H540B947EUI, &H8B40US, &H45BCUS, &HA8, &HA2, &H6A, &HB, &H89, &H4C, &HBD, &HA2), 1)
        End Get
    End Property

    ''' <summary>
    ''' A byte value to indicate whether a child device can be moved to a different proximity domain
    ''' </summary>
    ''' <remarks>
    ''' This is a byte value
    ''' </remarks>
    Public Shared ReadOnly Property DHP_rebalance_policy As DEVPROPKEY
        Get
            Return New DEVPROPKEY(New Guid(&H540B947EUI, &H8B40US, &H45BCUS, &HA8, &HA2, &H6A, &HB, &H89, &H4C, &HBD, &HA2), 2)
        End Get
    End Property

    ''' <summary>
    ''' Specifies a NUMA node that is closest to the device
    ''' </summary>
    ''' <remarks>
    ''' This is a UInt32 value
    ''' </remarks>
    Public Shared ReadOnly Property Numa_node As DEVPROPKEY
        Get
            Return New DEVPROPKEY(New Guid(&H540B947EUI, &H8B40US, &H45BCUS, &HA8, &HA2, &H6A, &HB, &H89, &H4C, &HBD, &HA2), 3)
        End Get
    End Property

    ''' <summary>
    ''' The device description that the bus reports for the device
    ''' </summary>
    ''' <remarks>
    ''' This is a String value
    ''' </remarks>
    Public Shared ReadOnly Property Bus_reported_device_description As DEVPROPKEY
        Get
            Return New DEVPROPKEY(New Guid(&H540B947EUI, &H8B40US, &H45BCUS, &HA8, &HA2, &H6A, &HB, &H89, &H4C, &HBD, &HA2), 4)
        End Get
    End Property

    ''' <summary>
    ''' For a driver package that contains multiple nodes, the key value is the name of the device description for the matching hardware ID in the INF
    ''' </summary>
    ''' <remarks>
    ''' This is a String value
    ''' </remarks>
    Public Shared ReadOnly Property Driver_node_strong_name As DEVPROPKEY
        Get
            ' This GUID shares its first three fields with the one in Last_removal_date, but its
            ' last bytes differ (92, 3F, 57, 3B, 29 against 23, 94, 39, 0D, 91). The two are
            ' separate GUIDs and cannot be merged into one field.
            Return New DEVPROPKEY(New Guid(&H83DA6326UI, &H97A6US, &H4088US, &H94, &H53, &HA1, &H92, &H3F, &H57, &H3B, &H29), 3)
        End Get
    End Property

    ''' <summary>
    ''' The session in which the media-redirected device is redirected
    ''' </summary>
    ''' <remarks>
    ''' This is a UInt32 value
    ''' </remarks>
    Public Shared ReadOnly Property Remote_Desktop_Session_Id As DEVPROPKEY
        Get
            ' Numbers on this GUID are 3, 6, 100 and 101. The gaps are not free slots to assume
            ' unused.
            Return New DEVPROPKEY(New Guid(&H83DA6326UI, &H97A6US, &H4088US, &H94, &H53, &HA1, &H92, &H3F, &H57, &H3B, &H29), 6)
        End Get
    End Property

    ''' <summary>
    ''' The date and time that this device was installed
    ''' </summary>
    Public Shared ReadOnly Property Install_date As DEVPROPKEY
        Get
            ' Install_date (100) and First_install_date (101) differ only in their number. The
            ' remarks on First_install_date make only that value fixed after the first install.
            Return New DEVPROPKEY(New Guid(&H83DA6326UI, &H97A6US, &H4088US, &H94, &H53, &HA1, &H92, &H3F, &H57, &H3B, &H29), 100)
        End Get
    End Property

    ''' <summary>
    ''' The date and time that this device was installed for the first time
    ''' </summary>
    ''' <remarks>
    '''This date and time is never modified after the first installation.
    ''' </remarks>
    Public Shared ReadOnly Property First_install_date As DEVPROPKEY
        Get
            Return New DEVPROPKEY(New Guid(&H83DA6326UI, &H97A6US, &H4088US, &H94, &H53, &HA1, &H92, &H3F, &H57, &H3B, &H29), 101)
        End Get
    End Property

    ''' <summary>
    ''' Device driver date and version
    '''</summary>
    ''' <remarks>
    '''This corresponds to the SP_DRVINFO_DATA->DriverDate returned by SetupDiGetDriverInfoDetail.
    '''</remarks>
    Public Shared ReadOnly Property Driver_date As DEVPROPKEY
        Get
            ' Driver_Guid keys run from 2 to 19 with no gaps. The last two are written in hex,
            ' &H12 for 18 and &H13 for 19.
            Return New DEVPROPKEY(Driver_Guid, 2)
        End Get
    End Property

    ''' <summary>
    '''Device driver version
    '''</summary>
    ''' <remarks>
    '''This corresponds to the SP_DRVINFO_DATA->DriverVersion returned by SetupDiGetDriverInfoDetail.
    ''' </remarks>
    Public Shared ReadOnly Property Driver_version As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Driver_Guid, 3)
        End Get
    End Property

    ''' <summary>
    ''' Device driver description
    '''</summary>
    ''' <remarks>
    '''This corresponds to the SP_DRVINFO_DATA->Description returned by SetupDiGetDriverInfoDetail.
    ''' </remarks>
    Public Shared ReadOnly Property Driver_description As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Driver_Guid, 4)
        End Get
    End Property

    ''' <summary>
    ''' Device driver inf path
    '''</summary>
    ''' <remarks>
    '''This corresponds to the SP_DRVINFO_DETAIL_DATA->Inf_Path returned by SetupDiGetDriverInfoDetail.
    ''' </remarks>
    Public Shared ReadOnly Property Install_Inf As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Driver_Guid, 5)
        End Get
    End Property

    ''' <summary>
    ''' Inf installation section of associated driver
    '''</summary>
    ''' <remarks>
    '''This corresponds to the SP_DRVINFO_DETAIL_DATA->Inf_Section returned by SetupDiGetDriverInfoDetail.
    '''</remarks>
    Public Shared ReadOnly Property Inf_section As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Driver_Guid, 6)
        End Get
    End Property

    ''' <summary>
    '''Inf installation extension of associated driver
    ''' </summary>
    ''' <remarks>
    ''' This corresponds to the SP_DRVINFO_DETAIL_DATA->Inf_SectionExt returned by SetupDiGetDriverInfoDetail. 
    ''' </remarks>
    Public Shared ReadOnly Property Inf_section_extension As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Driver_Guid, 7)
        End Get
    End Property

    ''' <summary>
    ''' IDs from driver's INF file that match the device (hardware ID, compatible ID or device description)
    '''</summary>
    ''' <remarks>
    '''This corresponds to IoGetDeviceProperty(DevicePropertyMatchingDeviceId)
    ''' </remarks>
    Public Shared ReadOnly Property Matching_device_Id As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Driver_Guid, 8)
        End Get
    End Property

    ''' <summary>
    ''' This corresponds to the SP_DRVINFO_DETAIL_DATA->ProviderName returned by SetupDiGetDriverInfoDetail. 
    ''' </summary>
    Public Shared ReadOnly Property Provider As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Driver_Guid, 9)
        End Get
    End Property

    ''' <summary>
    ''' Driver property page registered by driver package
    '''</summary>
    Public Shared ReadOnly Property Property_page_provider As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Driver_Guid, 10)
        End Get
    End Property

    ''' <summary>
    ''' Driver co-installers
    '''</summary>
    ''' <remarks>
    '''This corresponds to the co-installer registry value associated with the device's driver registry key.
    '''</remarks>
    Public Shared ReadOnly Property Device_co_installers As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Driver_Guid, 11)
        End Get
    End Property

    ''' <summary>
    '''Driver resource picker tags
    '''</summary>
    ''' <remarks>
    ''' Buffer of null-terminated strings. The first string in the buffer is a description of the resource picker data, the remaining strings represent resource types that require custom user interfaces, for example "*TAPI\0*ICD\0\0".
    '''</remarks>
    Public Shared ReadOnly Property Resource_picker_tags As DEVPROPKEY
        Get
            ' The remarks describe a value made of several null-terminated strings ending in an
            ' extra null. Whatever reads this key has to split on nulls rather than take a single
            ' string.
            Return New DEVPROPKEY(Driver_Guid, 12)
        End Get
    End Property

    ''' <summary>
    ''' Driver resource picker exceptions
    '''</summary>
    ''' <remarks>
    ''' Buffer of null-terminated strings, for example: "ExcludedPath1\0ExcludedPath2\0\0".
    ''' </remarks>
    Public Shared ReadOnly Property Resource_picker_exceptions As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Driver_Guid, 13)
        End Get
    End Property

    ''' <summary>
    '''Rank of driver
    '''</summary>
    ''' <remarks>
    '''This corresponds to the SP_DRVINFO_DETAIL_DATA->Rank returned by SetupDiGetDriverInfoDetail.
    '''</remarks>
    Public Shared ReadOnly Property Rank_of_driver As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Driver_Guid, 14)
        End Get
    End Property

    ''' <summary>
    ''' Driver logo level
    '''</summary>
    ''' <remarks>
    ''' This corresponds to the SP_DRVINFO_DETAIL_DATA->DriverAttributes returned by SetupDiGetDriverInfoDetail.
    ''' </remarks>
    Public Shared ReadOnly Property WHQL_logo_level As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Driver_Guid, 15)
        End Get
    End Property

    ''' <summary>
    ''' Driver INF file included by INF.
    '''</summary>
    Public Shared ReadOnly Property Included_Infs As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Driver_Guid, 16)
        End Get
    End Property

    ''' <summary>
    '''True if no connect sound should be played when driver is installed.
    ''' </summary>
    ''' <remarks>
    '''This corresponds to the DI_NOCONNECTSOUND flag in the SP_DEVINSTALL_PARAMS.Flags returned when calling SetupDiGetDeviceInstallParams during DIF_INSTALLDEVICE.
    '''</remarks>
    Public Shared ReadOnly Property No_connect_sound As DEVPROPKEY
        Get
            Return New DEVPROPKEY(Driver_Guid, 17)
        End Get
    End Property

    ''' <summary>
    '''True if generic driver is currently installed
    '''</summary>
    ''' <remarks>
    '''This corresponds to the DI_GENERICDRIVER flag in the SP_DEVINSTALL_PARAMS.Flags returned when calling SetupDiGetDeviceInstallParams during DIF_INSTALLDEVICE.
    '''</remarks>
    Public Shared ReadOnly Property Generic_driver_installed As DEVPROPKEY
        Get
            ' &H12 is 18, the number right after No_connect_sound's 17. The hex spelling does not
            ' break the sequence.
            Return New DEVPROPKEY(Driver_Guid, &H12)
        End Get
    End Property

    ''' <summary>
    '''True if additional software (driver or installer) needs to be installed before driver installation can be considered complete
    '''</summary>
    Public Shared ReadOnly Property Additional_software_requested As DEVPROPKEY
        Get
            ' &H13 is 19, continuing the Driver_Guid sequence.
            Return New DEVPROPKEY(Driver_Guid, &H13)
        End Get
    End Property

    ''' <summary>
    '''True if safe removal required
    '''</summary>
    ''' <remarks>
    '''DEVPKEY_Device_SafeRemovalRequired 
    '''</remarks>
    Public Shared ReadOnly Property Safe_removal_required As DEVPROPKEY
        Get
            ' This inline GUID is repeated with number 3 in Safe_removal_required_override. Both
            ' copies must match.
            Return New DEVPROPKEY(New Guid(&HAFD97640UI, &H86A3US, &H4210US, &HB6, &H7C, &H28, &H9C, &H41, &HAA, &HBE, &H55), 2)
        End Get
    End Property

    ''' <summary>
    '''Override if safe removal is required
    '''</summary>
    Public Shared ReadOnly Property Safe_removal_required_override As DEVPROPKEY
        Get
            Return New DEVPROPKEY(New Guid(&HAFD97640UI, &H86A3US, &H4210US, &HB6, &H7C, &H28, &H9C, &H41, &HAA, &HBE, &H55), 3)
        End Get
    End Property

    ''' <summary>
    '''Model
    ''' </summary>
    Public Shared ReadOnly Property Model As DEVPROPKEY
        Get
            ' Model through Branding_icon use OptDriver_Guid numbers 2 to 7, one key per number.
            Return New DEVPROPKEY(OptDriver_Guid, 2)
        End Get
    End Property

    ''' <summary>
    ''' Vendor web site
    '''</summary>
    Public Shared ReadOnly Property Vendor_website As DEVPROPKEY
        Get
            Return New DEVPROPKEY(OptDriver_Guid, 3)
        End Get
    End Property

    ''' <summary>
    '''Detailed description
    ''' </summary>
    Public Shared ReadOnly Property Detailed_description As DEVPROPKEY
        Get
            Return New DEVPROPKEY(OptDriver_Guid, 4)
        End Get
    End Property

    ''' <summary>
    ''' Documentation
    ''' </summary>
    Public Shared ReadOnly Property Documentation_link As DEVPROPKEY
        Get
            Return New DEVPROPKEY(OptDriver_Guid, 5)
        End Get
    End Property

    ''' <summary>
    ''' Icon
    ''' </summary>
    Public Shared ReadOnly Property Icon As DEVPROPKEY
        Get
            Return New DEVPROPKEY(OptDriver_Guid, 6)
        End Get
    End Property

    ''' <summary>
    ''' Driver branding icon
    ''' </summary>
    Public Shared ReadOnly Property Branding_icon As DEVPROPKEY
        Get
            Return New DEVPROPKEY(OptDriver_Guid, 7)
        End Get
    End Property

    ''' <summary>
    ''' Upper filter drivers
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPCRP_UPPERFILTERS in a Device Information Set.
    ''' </remarks>
    Public Shared ReadOnly Property Class_upper_filters As DEVPROPKEY
        Get
            ' Number 19 matches Upper_filters on Device1_Guid. Passing that key instead of this
            ' one names the per-device filter list, not the class one.
            Return New DEVPROPKEY(DeviceClass_Guid, 19)
        End Get
    End Property

    ''' <summary>
    ''' Lower filter drivers
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPCRP_LOWERFILTERS in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Class_lower_filters As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass_Guid, 20)
        End Get
    End Property

    ''' <summary>
    ''' Default security descriptor applied by default to child devices
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPCRP_SECURITY in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Class_default_security As DEVPROPKEY
        Get
            ' Numbers 25 through 29 on DeviceClass_Guid mirror Security, Security_SDS,
            ' Device_type, Exclusive and Characteristics on Device1_Guid, number for number.
            Return New DEVPROPKEY(DeviceClass_Guid, 25)
        End Get
    End Property

    ''' <summary>
    ''' Default security descriptor in SDS format used by default when creating child devices
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPCRP_SECURITY_SDS in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Class_default_security_SDS As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass_Guid, 26)
        End Get
    End Property

    ''' <summary>
    '''Default device type
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPCRP_DEVTYPE in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Class_default_device_type As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass_Guid, 27)
        End Get
    End Property

    ''' <summary>
    '''Default exclusive
    '''</summary>
    ''' <remarks>
    ''' This corresponds to an SPCRP_EXCLUSIVE in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Class_default_exclusive As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass_Guid, 28)
        End Get
    End Property

    ''' <summary>
    '''Default characteristics
    '''</summary>
    ''' <remarks>
    '''This corresponds to an SPCRP_CHARACTERISTICS in a Device Information Set.
    '''</remarks>
    Public Shared ReadOnly Property Class_default_characteristics As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass_Guid, 29)
        End Get
    End Property

    ''' <summary>
    '''Name of the class
    '''</summary>
    ''' <remarks>
    '''This corresponds to the registry value stored in a device setup class registry's key Class value.
    '''</remarks>
    Public Shared ReadOnly Property Class_name As DEVPROPKEY
        Get
            ' DeviceClass2_Guid numbering starts at 2 here and runs to 13 at
            ' Class_lower_logo_version.
            Return New DEVPROPKEY(DeviceClass2_Guid, 2)
        End Get
    End Property

    ''' <summary>
    '''Description for the class
    ''' </summary>
    ''' <remarks>
    ''' Localized description for the device setup class. 
    ''' </remarks>
    Public Shared ReadOnly Property Class_description As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass2_Guid, 3)
        End Get
    End Property

    ''' <summary>
    ''' Icon for the class
    '''</summary>
    Public Shared ReadOnly Property Class_default_icon As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass2_Guid, 4)
        End Get
    End Property

    ''' <summary>
    ''' Installer class
    ''' </summary>
    ''' <remarks>
    ''' This corresponds to the device setup class registry value stored in the registry Installer32 value.
    ''' </remarks>
    Public Shared ReadOnly Property Class_installer As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass2_Guid, 5)
        End Get
    End Property

    ''' <summary>
    ''' Property page provider for the class
    '''</summary>
    Public Shared ReadOnly Property Class_property_page_provider As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass2_Guid, 6)
        End Get
    End Property

    ''' <summary>
    '''True if device class should not be installed.
    ''' </summary>
    Public Shared ReadOnly Property No_install_class As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass2_Guid, 7)
        End Get
    End Property

    ''' <summary>
    '''True device class should not be displayed.
    ''' </summary>
    Public Shared ReadOnly Property No_display_class As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass2_Guid, 8)
        End Get
    End Property

    ''' <summary>
    ''' True device class device can be silently installed
    ''' </summary>
    Public Shared ReadOnly Property Silent_install_class As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass2_Guid, 9)
        End Get
    End Property

    ''' <summary>
    ''' True if device class is not to be used
    ''' </summary>
    Public Shared ReadOnly Property No_use_class As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass2_Guid, 10)
        End Get
    End Property

    ''' <summary>
    ''' Device class default service
    ''' </summary>
    ''' <remarks>
    ''' This is a string value.
    ''' </remarks>
    Public Shared ReadOnly Property Class_default_service As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass2_Guid, 11)
        End Get
    End Property

    ''' <summary>
    ''' Device class icon path
    ''' </summary>
    ''' <remarks>
    ''' This is a string value.
    ''' </remarks>
    Public Shared ReadOnly Property Class_icon_path As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass2_Guid, 12)
        End Get
    End Property

    ''' <summary>
    ''' Device class logo version
    ''' </summary>
    ''' <remarks>
    ''' This is a UInt32 value. 
    ''' </remarks>
    Public Shared ReadOnly Property Class_lower_logo_version As DEVPROPKEY
        Get
            Return New DEVPROPKEY(DeviceClass2_Guid, 13)
        End Get
    End Property

#Region " Not documented on MSDN "

    ''' <summary>
    '''True if device class has opted out of rebalance policy
    ''' </summary>
    ''' <remarks>
    ''' Not documented on MSDN
    ''' Type: UInt32
    ''' </remarks>
    Public Shared ReadOnly Property Class_DHP_rebalance_opt_out As DEVPROPKEY
        Get
            ' The two inline GUIDs in this region are each used by a single key, both with number
            ' 2.
            Return New DEVPROPKEY(New Guid(&HD14D3EF3, &H66CFS, &H4BA2S, &H9D, &H38, &HD, &HDB, &H37, &HAB, &H47, &H1), 2)
        End Get
    End Property

    ''' <summary>
    ''' Class co-installers
    '''</summary>
    ''' <remarks>
    ''' Not documented on MSDN
    ''' This is a string array value.
    ''' </remarks>
    Public Shared ReadOnly Property Class_co_installers As DEVPROPKEY
        Get
            Return New DEVPROPKEY(New Guid(&H713D1703UI, &HA2E2US, &H49F5US, &H92, &H14, &H56, &H47, &H2E, &HF3, &HDA, &H5C), 2)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' True if a device is to be shown in UI even if it is not connected
    ''' </summary>
    Public Shared ReadOnly Property Show_device_even_when_disconnected As DEVPROPKEY
        Get
            ' &H44 is 68. The DeviceDisplay_Guid keys use 68, 74, 90, 98, 99 and 101, all written
            ' in hex.
            Return New DEVPROPKEY(DeviceDisplay_Guid, &H44)
        End Get
    End Property

    ''' <summary>
    ''' True if device is not interesting for device stage UI
    ''' </summary>
    ''' <remarks>
    '''This is a Boolean value. 
    '''</remarks>
    Public Shared ReadOnly Property DeviceDisplay_IsNotInterestingForDisplay As DEVPROPKEY
        Get
            ' &H4A is 74.
            Return New DEVPROPKEY(DeviceDisplay_Guid, &H4A)
        End Get
    End Property

    ''' <summary>
    ''' Categories a device belongs to, such as "Printer" or "Smartphone"
    ''' </summary>
    ''' <remarks>
    ''' This is a string array value.
    ''' </remarks>
    Public Shared ReadOnly Property Device_categories As DEVPROPKEY
        Get
            ' &H5A is 90.
            Return New DEVPROPKEY(DeviceDisplay_Guid, &H5A)
        End Get
    End Property

    ''' <summary>
    ''' Device can be unpaired from the Settings Page
    ''' </summary>
    ''' <remarks>
    ''' This is a Boolean value.
    ''' </remarks>
    Public Shared ReadOnly Property Unpair_uninstall As DEVPROPKEY
        Get
            ' &H62 is 98.
            Return New DEVPROPKEY(DeviceDisplay_Guid, &H62)
        End Get
    End Property

    ''' <summary>
    ''' Device can be uninstalled only using elevated privilege
    ''' </summary>
    ''' <remarks>
    ''' This is a Boolean value.
    ''' </remarks>
    Public Shared ReadOnly Property Uninstall_requires_elevation As DEVPROPKEY
        Get
            ' &H63 is 99, one above Unpair_uninstall.
            Return New DEVPROPKEY(DeviceDisplay_Guid, &H63)
        End Get
    End Property

    ''' <summary>
    ''' Always show the device as connected
    ''' </summary>
    ''' <remarks>
    ''' This is a Boolean value.
    ''' </remarks>
    Public Shared ReadOnly Property Always_show_device_as_connected As DEVPROPKEY
        Get
            ' &H65 is 101. Number 100 is not used by any key in this class.
            Return New DEVPROPKEY(DeviceDisplay_Guid, &H65)
        End Get
    End Property

    ''' <summary>
    ''' Friendly name of the device interface
    ''' </summary>
    ''' <remarks>
    '''IoRegisterDeviceInterface(friendlyName)
    '''</remarks>
    Public Shared ReadOnly Property DeviceInterface_FriendlyName As DEVPROPKEY
        Get
            ' The first field is written with seven hex digits; the leading zero left out does not
            ' change its value. The UI suffix types the number as UInteger, while most keys here
            ' pass a plain Integer literal. The number itself is the same either way.
            Return New DEVPROPKEY(New Guid(&H26E516EUI, &HB814US, &H414BUS, &H83, &HCD, &H85, &H6D, &H6F, &HEF, &H48, &H22), 2UI)
        End Get
    End Property

    ''' <summary>
    ''' Indicates whether the device interface instance is enabled 
    ''' </summary>
    ''' <remarks>
    '''IoSetDeviceInterfaceState
    ''' </remarks>
    Public Shared ReadOnly Property DeviceInterface_Enabled As DEVPROPKEY
        Get
            ' Same inline GUID as DeviceInterface_FriendlyName, with number 3. The three
            ' DeviceInterface keys use 2, 3 and 4.
            Return New DEVPROPKEY(New Guid(&H26E516EUI, &HB814US, &H414BUS, &H83, &HCD, &H85, &H6D, &H6F, &HEF, &H48, &H22), 3UI)
        End Get
    End Property

    ''' <summary>
    ''' Device interface class GUID (same as the interface type GUID) 
    '''</summary>
    ''' <remarks>
    '''IoRegisterDeviceInterface(interfaceClassGuid)
    ''' </remarks>
    Public Shared ReadOnly Property DeviceInterface_ClassGuid As DEVPROPKEY
        Get
            Return New DEVPROPKEY(New Guid(&H26E516EUI, &HB814US, &H414BUS, &H83, &HCD, &H85, &H6D, &H6F, &HEF, &H48, &H22), 4UI)
        End Get
    End Property

    ''' <summary>
    ''' Path to the default interface for a device interface class.
    ''' </summary>
    Public Shared ReadOnly Property DeviceInterfaceClass_DefaultInterface As DEVPROPKEY
        Get
            ' In &HB3FS the S is the Short suffix, not a hex digit, so the value is &H0B3F, which
            ' is 2879. This GUID is used only by this key.
            Return New DEVPROPKEY(New Guid(&H14C83A99, &HB3FS, &H44B7S, &HBE, &H4C, &HA1, &H78, &HD3, &H99, &H5, &H64), 2UI)
        End Get
    End Property

#Region " Bus keys for PCI bus driver (in Rootbus.sys) when enumerating root bus devices "

    ''' <summary>
    '''Specifies how the secondary bus of a PCI-to-PCI bridge is configured  
    ''' </summary>
    Public Shared ReadOnly Property PCI_bus_secondary_interface As DEVPROPKEY
        Get
            ' Number 1 on PciRootBus_Guid. PCI_device_type also uses number 1, but on
            ' PciDevice_Guid.
            Return New DEVPROPKEY(PciRootBus_Guid, 1)
        End Get
    End Property

    ''' <summary>
    '''  specifies values such as maximum link speed and link width, Contains the current link speed and width SI units
    ''' </summary>
    ''' <remarks>
    ''' Type: UInt32
    '''</remarks>
    Public Shared ReadOnly Property PciRootBus_CurrentSpeedAndMode As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 2)
        End Get
    End Property

    ''' <summary>
    ''' Contains the supported speeds and modes of the PCI root bus
    ''' </summary>
    ''' <remarks>
    ''' Type: UInt32
    ''' </remarks>
    Public Shared ReadOnly Property PciRootBus_SupportedSpeedsAndModes As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 3)
        End Get
    End Property

    ''' <summary>
    ''' Specifies the device is capable of Extended Message Signaled Interrupts (MSI-X or extended MSI)
    ''' </summary>
    ''' <remarks>
    ''' Type: Boolean
    ''' </remarks>
    Public Shared ReadOnly Property PciRootBus_DeviceIDMessagingCapable As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 4)
        End Get
    End Property

    ''' <summary>
    ''' Specifies the bus width supported by the PCI devices on the secondary PCI bus
    ''' </summary>
    ''' <remarks>
    ''' Type: ByteArray
    ''' </remarks>
    Public Shared ReadOnly Property PciRootBus_SecondaryBusWidth As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 5)
        End Get
    End Property

#End Region

#Region " PCI Root Bus and PCI keys (set in Rootbus.sys) "

    ''' <summary>
    ''' Extended configuration space is available for a PCI root bus
    ''' </summary>
    Public Shared ReadOnly Property PCI_bus_extended_config_available As DEVPROPKEY
        Get
            ' Number 6 continues the sequence from PciRootBus_SecondaryBusWidth (5) in the
            ' previous region.
            Return New DEVPROPKEY(PciRootBus_Guid, 6)
        End Get
    End Property

    ''' <summary>
    '''Operating system is allowed to access the extended configuration space for the PCI root bus
    ''' </summary>
    Public Shared ReadOnly Property PCI_bus_extended_config_op_region_support As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 7)
        End Get
    End Property

    ''' <summary>
    ''' ASPM can be enabled safely for the PCI root bus as well as all PCI devices
    ''' </summary>
    ''' <remarks>
    ''' Type: UInt32
    ''' </remarks>
    Public Shared ReadOnly Property PCI_bus_ASPM_support As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 8)
        End Get
    End Property

    ''' <summary>
    '''Clock power system control is available for the PCI root bus
    ''' </summary>
    Public Shared ReadOnly Property PCI_bus_clock_power_management_support As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 9)
        End Get
    End Property

    ''' <summary>
    ''' Segment groups feature is supported for the PCI root bus.
    ''' </summary>
    ''' <remarks>
    '''Segment groups: A segment group is a set of PCI root buses contained within a PCI segment. 
    ''' </remarks>
    Public Shared ReadOnly Property PCI_bus_segment_groups_support As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 10)
        End Get
    End Property

    ''' <summary>
    ''' Message signaled interrupt (MSI) and MSI-X supported for the PCI root bus
    ''' </summary>
    Public Shared ReadOnly Property PCI_bus_MSI_support As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 11)
        End Get
    End Property

    ''' <summary>
    ''' Operating system can control PCI Express native hot plug for a PCI Express device.
    ''' </summary>
    Public Shared ReadOnly Property PCI_Express_bus_native_hot_plug_control As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 12)
        End Get
    End Property

    ''' <summary>
    ''' Operating system can control the Standard Hot Plug Controller (SHPC) native hot plug capability for a PCI or PCI-X device.
    ''' </summary>
    Public Shared ReadOnly Property PCI_bus_SHPC_native_hot_plug_control As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 13)
        End Get
    End Property

    ''' <summary>
    ''' Operating system can control PCI Express native power management events (PME)
    ''' </summary>
    Public Shared ReadOnly Property PCI_Express_bus_native_PME_control As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 14)
        End Get
    End Property

    ''' <summary>
    ''' Operating system is allowed to control Advanced Error Reporting for PCI Express devices
    ''' </summary>
    Public Shared ReadOnly Property PCI_Express_bus_AER_control As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 15)
        End Get
    End Property

    ''' <summary>
    ''' Operating system is allowed to control the PCI Express capability structure.
    ''' </summary>
    Public Shared ReadOnly Property PCI_Express_bus_capability_control As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 16)
        End Get
    End Property

    ''' <summary>
    ''' Operating system is allowed to control all PCI Express and PCI power control.
    ''' </summary>
    Public Shared ReadOnly Property PCI_Express_bus_native_control As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciRootBus_Guid, 17)
        End Get
    End Property

    ''' <summary>
    ''' The system BIOS supports message signaled interrupt (MSI) and extended MSI.
    ''' </summary>
    Public Shared ReadOnly Property PCI_bus_system_MSI_support As DEVPROPKEY
        Get
            ' Number 18 is the highest used on PciRootBus_Guid in this class.
            Return New DEVPROPKEY(PciRootBus_Guid, 18)
        End Get
    End Property


    ''' <summary>
    ''' PCI Express device type
    ''' </summary>
    Public Shared ReadOnly Property PCI_device_type As DEVPROPKEY
        Get
            ' PciDevice_Guid keys are not listed in numeric order; 14, 16, 25 and 34 appear before
            ' 6. Taken together they use every number from 1 through 35 exactly once, so a new key
            ' on this GUID has to use a number above 35.
            Return New DEVPROPKEY(PciDevice_Guid, 1)
        End Get
    End Property

    ''' <summary>
    ''' Current speed and mode of a PCI device
    ''' </summary>
    Public Shared ReadOnly Property PCI_current_speed_and_mode As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 2)
        End Get
    End Property

    ''' <summary>
    ''' Class code of a PCI device's PCI_COMMON_CONFIG.BaseClass
    ''' </summary>
    Public Shared ReadOnly Property PCI_base_class As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 3)
        End Get
    End Property

    ''' <summary>
    ''' Sub-class code of a PCI device's PCI_COMMON_CONFIG.SubClass
    ''' </summary>
    Public Shared ReadOnly Property PCI_sub_class As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 4)
        End Get
    End Property

    ''' <summary>
    ''' Interface code of a PCI device's PCI_COMMON_CONFIG.ProgIf
    ''' </summary>
    Public Shared ReadOnly Property PCI_prog_IF As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 5)
        End Get
    End Property

    ''' <summary>
    ''' Interrupt support of a PCI device
    ''' </summary>
    Public Shared ReadOnly Property PCI_interrupt_support As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 14)
        End Get
    End Property

    ''' <summary>
    ''' Base address register (BAR) types offered by a PCI device
    ''' </summary>
    Public Shared ReadOnly Property PCI_bar_types As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 16)
        End Get
    End Property

    ''' <summary>
    ''' True if a PCI device supports S0 wake-up
    ''' </summary>
    Public Shared ReadOnly Property PCI_S0_wakeup_supported As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 25)
        End Get
    End Property

    ''' <summary>
    ''' True if a PCI device requires reserved memory region
    ''' </summary>
    Public Shared ReadOnly Property PCI_requires_reserved_memory_region As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 34)
        End Get
    End Property

    ''' <summary>
    ''' The current Transaction Layer Packet (TLP) payload size (in bytes) for the PCI Express device
    ''' </summary>
    Public Shared ReadOnly Property PCI_current_payload_size As DEVPROPKEY
        Get
            ' Number 6 resumes the run after PCI_prog_IF (5). The numbers 14, 16, 25 and 34 were
            ' already taken by the keys above.
            Return New DEVPROPKEY(PciDevice_Guid, 6)
        End Get
    End Property

    ''' <summary>
    ''' The maximum TLP payload size (in bytes) for the PCI Express device
    ''' </summary>
    Public Shared ReadOnly Property PCI_max_payload_size As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 7)
        End Get
    End Property

    ''' <summary>
    ''' The maximum TLP read request size (in bytes) for the PCI Express device
    ''' </summary>
    Public Shared ReadOnly Property PCI_max_read_request_size As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 8)
        End Get
    End Property

    ''' <summary>
    ''' The current link speed, such as 5.0 GT/s, of the PCI Express device
    ''' </summary>
    Public Shared ReadOnly Property PCI_current_link_speed As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 9)
        End Get
    End Property

    ''' <summary>
    ''' The number of lanes that are negotiated between the PCI Express device and PCI Express root port
    ''' </summary>
    Public Shared ReadOnly Property PCI_current_link_width As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 10)
        End Get
    End Property

    ''' <summary>
    ''' Version of the PCI Express specification the device supports
    ''' </summary>
    Public Shared ReadOnly Property PCI_Express_spec_version As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 13)
        End Get
    End Property

    ''' <summary>
    ''' The fastest link speed supported by the PCI Express device
    ''' </summary>
    Public Shared ReadOnly Property PciDevice_MaxLinkSpeed As DEVPROPKEY
        Get
            ' Numbers 11 and 12 come after 13 (PCI_Express_spec_version) in this listing. Check
            ' the whole list, not the neighbouring lines, before reusing a number.
            Return New DEVPROPKEY(PciDevice_Guid, 11)
        End Get
    End Property

    ''' <summary>
    ''' The widest link width supported by the PCI Express device
    ''' </summary>
    Public Shared ReadOnly Property PciDevice_MaxLinkWidth As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 12)
        End Get
    End Property

    ''' <summary>
    ''' The maximum number of message signaled interrupts (MSI messages) supported by a PCI Express device
    ''' </summary>
    Public Shared ReadOnly Property PCI_interrupt_message_maximum As DEVPROPKEY
        Get
            ' Number 15 fills the gap between PCI_interrupt_support (14) and PCI_bar_types (16)
            ' listed earlier.
            Return New DEVPROPKEY(PciDevice_Guid, 15)
        End Get
    End Property

    ''' <summary>
    ''' True if the PCI Express device supports Advanced Error Reporting
    ''' </summary>
    Public Shared ReadOnly Property PCI_AER_capability_present As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 17)
        End Get
    End Property

    ''' <summary>
    ''' True if the system firmware indicates to the PCI Express device that the Firmware First error handling model is used
    ''' </summary>
    Public Shared ReadOnly Property PCI_firmware_error_handling As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 18)
        End Get
    End Property

    ''' <summary>
    ''' A bit mask that represents the uncorrectable errors that Advanced Error Reporting does not report for the PCI Express device
    ''' </summary>
    Public Shared ReadOnly Property PCI_uncorrectable_error_mask As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 19)
        End Get
    End Property

    ''' <summary>
    ''' A bit mask that represents the uncorrectable errors that Advanced Error Reporting sends to Windows
    ''' </summary>
    Public Shared ReadOnly Property PCI_uncorrectable_error_severity As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 20)
        End Get
    End Property

    ''' <summary>
    ''' A bit mask that represents the correctable errors that Advanced Error Reporting does not report for the PCI Express device
    ''' </summary>
    Public Shared ReadOnly Property PCI_correctable_error_mask As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 21)
        End Get
    End Property

    ''' <summary>
    ''' True if the PCI Express device supports Advanced Error Reporting Error Correction Code (ECRC)
    ''' </summary>
    Public Shared ReadOnly Property PCI_ECRC_errors As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 22)
        End Get
    End Property

    ''' <summary>
    ''' The error reporting capabilities that the root port enables
    ''' </summary>
    Public Shared ReadOnly Property PCI_error_reporting As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 23)
        End Get
    End Property

    ''' <summary>
    ''' The Advanced Error Reporting severity levels that the root port can report to Windows
    ''' </summary>
    Public Shared ReadOnly Property PCI_root_error_reporting As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 24)
        End Get
    End Property

    ''' <summary>
    ''' True if the PCI Express device supports single root I/O virtualization (SR-IOV)
    ''' </summary>
    Public Shared ReadOnly Property PCI_SRIOV_support As DEVPROPKEY
        Get
            ' Number 26 follows PCI_S0_wakeup_supported (25), which is listed much earlier.
            Return New DEVPROPKEY(PciDevice_Guid, 26)
        End Get
    End Property

    ''' <summary>
    ''' Location identifier of the PCI Express device
    ''' </summary>
    Public Shared ReadOnly Property PCI_label_Id As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 27)
        End Get
    End Property

    ''' <summary>
    ''' The label string for the current location of the PCI Express device
    ''' </summary>
    Public Shared ReadOnly Property PCI_label_string As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 28)
        End Get
    End Property

    ''' <summary>
    ''' True if the switch that is connected to the device supports access control services (ACS)
    ''' </summary>
    Public Shared ReadOnly Property PCI_ACS_support As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 29)
        End Get
    End Property

    ''' <summary>
    ''' True if the PCI Express device is an Alternative Routing-ID Interpretation (ARI) device
    ''' </summary>
    Public Shared ReadOnly Property PCI_ARI_support As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 30)
        End Get
    End Property

    ''' <summary>
    ''' True if the device driver for this PCI Express device might allow the PCI Express device to communicate with all of the devices on the same PCI Express root port
    ''' </summary>
    Public Shared ReadOnly Property PCI_ACS_compatible_up_hierarchy As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 31)
        End Get
    End Property

    ''' <summary>
    ''' The UINT16 value is the current value of the PCI Express device's 
    ''' access control services (ACS) capability register
    ''' </summary>
    Public Shared ReadOnly Property PCI_ACS_capability_register As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 32)
        End Get
    End Property

    ''' <summary>
    ''' True if the PCI Express device supports address translation services (ATS)
    ''' </summary>
    Public Shared ReadOnly Property PCI_ATS_support As DEVPROPKEY
        Get
            Return New DEVPROPKEY(PciDevice_Guid, 33)
        End Get
    End Property

    ''' <summary>
    ''' True if the PCI Express device has atomic operation (AtomicOps) support
    ''' </summary>
    Public Shared ReadOnly Property PCI_atomics_supported As DEVPROPKEY
        Get
            ' Number 35 is the highest used on PciDevice_Guid. Number 34 belongs to
            ' PCI_requires_reserved_memory_region, listed earlier.
            Return New DEVPROPKEY(PciDevice_Guid, 35)
        End Get
    End Property

#End Region

End Class
