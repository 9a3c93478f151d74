Imports System.Net.NetworkInformation

Public Class ActivationTests

    ''' <summary>
    ''' The window lists each adapter that is up and has a unicast address, loopback left out, and
    ''' fills the serial from the first of them.
    ''' </summary>
    <Fact>
    Public Sub TheWindowListsThisMachinesAdaptersAndASerial()
        ' The same filter as the IPEnabled property of Win32_NetworkAdapterConfiguration, so the
        ' expected list holds only the adapters the window can offer, in the order the system
        ' returns them.
        Dim adapters = NetworkInterface.GetAllNetworkInterfaces().Where(
            Function(a) a.NetworkInterfaceType <> NetworkInterfaceType.Loopback AndAlso a.OperationalStatus = OperationalStatus.Up AndAlso
                        a.GetIPProperties().UnicastAddresses.Count > 0).Select(Function(a) a.Description)
        Using form As New frmActivation()
            form.Show()

            Assert.Equal(adapters, form.cmbNetworkcards.Items.Cast(Of String)())
            Assert.Equal(New SecurityManager().GetSerial(adapters.First()).ToString(), form.txtSerial.Text)
            Assert.NotEqual("0", form.txtSerial.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AWrongKeyIsRefused()
        ' An arbitrary key that is not this machine's must fail the check.
        Assert.False(New SecurityManager().CheckKey(12345))
    End Sub

    <Fact>
    Public Sub TheDemoOpensTheMainWindowUntilItsStopTime()
        ' Default settings, so the main window's Load reads a known file.
        WriteSettings()
        Dim form As New frmActivation()
        form.Show()
        form.btnDemo.PerformClick()

        ' The demo opens the default instance kept by My.Forms, not a new frmMain.
        Dim main As frmMain = Global.UECPEncoder.My.MyProject.Forms.frmMain
        Assert.True(main.Visible)
        Assert.Matches("^UECP Encoder & Sender - Demo version - Stops at \d\d:\d\d:\d\d$", main.Text)
        Assert.True(form.IsDisposed)
        main.Close()
    End Sub

End Class
