Public Class MainFormTests
    Private Shared Function DeviceNodes(form As MainForm) As IEnumerable(Of String)
        Return form.tvDevices.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text)
    End Function

    <Fact>
    Public Sub HiddenShowsAbsentDevicesAndRemoveTakesOneOut()
        UseTree("class " & Display & " Display adapters|Display",
                "device " & Display & " 1 present GeForce|",
                "device " & Display & " 2 absent Old adapter|",
                "device " & Display & " 3 absent Older adapter|")
        Using form As New MainForm
            form.Show()
            form.cboPresent.SelectedItem = ListDevices.PresentDevices.Hidden
            Assert.Equal({"Old adapter", "Older adapter"}, DeviceNodes(form))

            form.tvDevices.SelectedNode = form.tvDevices.Nodes(0).Nodes(0)
            form.btnRemove.PerformClick()
            Assert.Equal({"Older adapter"}, DeviceNodes(form))
        End Using
    End Sub
End Class
