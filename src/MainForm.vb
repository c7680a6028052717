''' <summary>
''' The main window: the devices of the chosen kind in a tree by class, the hidden device remover
''' and the backup folder setting.
''' </summary>
Public Class MainForm
    Inherits Form

    Friend WithEvents cboPresent As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents btnRemove As New Button With {.Text = "Remove", .AutoSize = True}
    Friend lblStatus As New Label With {.AutoSize = True}
    Friend tvDevices As New TreeView With {.Dock = DockStyle.Fill}
    Friend txtBackup As New TextBox With {.Width = 400}
    Friend WithEvents btnSaveBackup As New Button With {.Text = "Save backup folder", .AutoSize = True}

    Public Sub New()
        Text = "Device Manager"
        ClientSize = New Drawing.Size(600, 450)
        Dim pnlTop As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        pnlTop.Controls.AddRange({cboPresent, btnRemove, lblStatus})
        Dim pnlBottom As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True}
        pnlBottom.Controls.AddRange({txtBackup, btnSaveBackup})
        Controls.AddRange({tvDevices, pnlTop, pnlBottom})
        txtBackup.Text = MyClsRegConfig.BackupDriverDirectory
        For Each choice As ListDevices.PresentDevices In [Enum].GetValues(GetType(ListDevices.PresentDevices))
            cboPresent.Items.Add(choice)
        Next
        cboPresent.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' A node a class, under it a node a device whose Tag holds the device.
    ''' </summary>
    Private Sub FillTree() Handles cboPresent.SelectedIndexChanged
        tvDevices.Nodes.Clear()
        Dim listClasses As List(Of ListDevices.SystemDevices) = ListDevices.GetAllDevices(CType(cboPresent.SelectedItem, ListDevices.PresentDevices))
        If listClasses Is Nothing Then
            lblStatus.Text = "The device list could not be read."
            Return
        End If
        lblStatus.Text = ""
        For Each cls As ListDevices.SystemDevices In listClasses
            Dim classNode As TreeNode = tvDevices.Nodes.Add(cls.DeviceClassName)
            For Each dev As ListDevices.Device In cls.Devices
                classNode.Nodes.Add(New TreeNode(dev.FriendName) With {.Tag = dev})
            Next
        Next
    End Sub

    Private Sub btnRemove_Click() Handles btnRemove.Click
        If tvDevices.SelectedNode Is Nothing OrElse tvDevices.SelectedNode.Tag Is Nothing Then Return
        Dim dev As ListDevices.Device = CType(tvDevices.SelectedNode.Tag, ListDevices.Device)
        Dim result As Integer = ListDevices.RemoveDevice(CInt(dev.Sp_devinfo_data.devInst), dev.Sp_devinfo_data.classGuid)
        FillTree()
        If result = -1 Then lblStatus.Text = "The device could not be removed."
    End Sub

    Private Sub btnSaveBackup_Click() Handles btnSaveBackup.Click
        MyClsRegConfig.BackupDriverDirectory = txtBackup.Text
    End Sub
End Class
