Public Class ListDevicesTests
    Private Const Keyboard As String = "{4d36e96b-e325-11ce-bfc1-08002be10318}"
    Private Const Processor As String = "{50127dc3-0f36-415e-a6cc-4cb3be910b65}"
    Private Const LeftOut As String = "{1d45f93b-8274-e5ce-1ce1-5c8b1e346082}"

    Public Sub New()
        UseTree("class " & Display & " Display adapters|Display",
                "class " & Keyboard & " Keyboards|Keyboard",
                "class " & Processor & " Processors",
                "class " & LeftOut & " Left out|Left out",
                "device " & Display & " 1 present GeForce|VGA adapter",
                "device " & Display & " 2 absent |Basic Display Adapter",
                "device " & Keyboard & " 3 absent |",
                "device " & Processor & " 4 present Core i7|Processor",
                "device " & LeftOut & " 5 present Gadget|Gadget")
    End Sub

    ''' <summary>
    ''' A line a class: its name, then its devices' names, the hidden ones marked.
    ''' </summary>
    Private Shared Function Listed(present As ListDevices.PresentDevices) As String()
        Return ListDevices.GetAllDevices(present).Select(Function(c) c.DeviceClassName & ": " &
            String.Join(", ", c.Devices.Select(Function(d) d.FriendName & If(d.IsHidden, " (hidden)", "")))).ToArray()
    End Function

    <Fact>
    Public Sub AllListsEveryDeviceByItsNameInItsClass()
        Assert.Equal({"Display adapters: GeForce, Basic Display Adapter (hidden)", "Keyboards: <NULL> (hidden)", "Left out: "},
                     Listed(ListDevices.PresentDevices.All))
    End Sub

    <Fact>
    Public Sub ClassDescriptionTooLongForItsBufferFallsBackToTheClassName()
        Dim longName As New String("x"c, 200)
        UseTree("class " & Display & " " & longName & "|Display")
        Assert.Equal(longName, ListDevices.GetAllDevices(ListDevices.PresentDevices.All)(0).DeviceClassName)
    End Sub

    <Fact>
    Public Sub PresentAndHiddenSplitTheDevices()
        Assert.Equal({"Display adapters: GeForce", "Keyboards: ", "Left out: "}, Listed(ListDevices.PresentDevices.Present))
        Assert.Equal({"Display adapters: Basic Display Adapter (hidden)", "Keyboards: <NULL> (hidden)", "Left out: "},
                     Listed(ListDevices.PresentDevices.Hidden))
    End Sub

    <Fact>
    Public Sub RemovedDeviceIsGoneForGood()
        Dim hidden As ListDevices.Device = ListDevices.GetAllDevices(ListDevices.PresentDevices.Hidden)(0).Devices(0)
        Assert.Equal(0, ListDevices.RemoveDevice(CInt(hidden.Sp_devinfo_data.devInst), hidden.Sp_devinfo_data.classGuid))
        Assert.Equal({"Display adapters: GeForce", "Keyboards: <NULL> (hidden)", "Left out: "}, Listed(ListDevices.PresentDevices.All))
    End Sub

    <Fact>
    Public Sub WithoutADeviceSetRemoveFailsAndThereIsNoList()
        Environment.SetEnvironmentVariable("SETUPAPI_DEVICES", IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString()))
        Assert.Equal(-1, ListDevices.RemoveDevice(1, New Guid(Display)))
        Assert.Null(ListDevices.GetAllDevices(ListDevices.PresentDevices.All))
    End Sub

    <Fact>
    Public Sub ClassListHasTheClassesWithARegistryKey()
        Assert.Equal({"ClassName=Display adapters, Description=Display", "ClassName=Keyboards, Description=Keyboard", "ClassName=Left out, Description=Left out"},
                     ListDevices.GetClassDevicesList().Values)
    End Sub
End Class
