''' <summary>
''' Writes a device tree file for the SetupAPI stand-in and points SETUPAPI_DEVICES at it.
''' </summary>
Module DeviceTree
    Friend Const Display As String = "{4d36e968-e325-11ce-bfc1-08002be10318}"

    Friend Sub UseTree(ParamArray lines As String())
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(path, lines)
        Environment.SetEnvironmentVariable("SETUPAPI_DEVICES", path)
    End Sub
End Module
