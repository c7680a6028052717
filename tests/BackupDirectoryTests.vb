Public Class BackupDirectoryTests
    <Fact>
    Public Sub StartupPathUntilAFolderIsStored()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(configKeyName, False)
        Assert.Equal(Application.StartupPath, MyClsRegConfig.BackupDriverDirectory)

        MyClsRegConfig.BackupDriverDirectory = "/srv/driver backups"
        Assert.Equal("/srv/driver backups", MyClsRegConfig.BackupDriverDirectory)
    End Sub
End Class
