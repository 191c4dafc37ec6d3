''' <summary>
''' Checks what the Connect button does. The first click reads the hub's stored state into the
''' window's switches, sliders and labels and enables the focus buttons. A second click disconnects.
''' With no hub, it shows one message instead.
''' </summary>
Public Class ConnectTests
    Inherits HubTest

    <Fact>
    Sub Connect_reads_the_hub_state_and_again_disconnects()
        ' These values are set before the window opens, so each one the window shows can only have
        ' come from reading the hub on connect.
        Hub("port2") = 1
        Hub("focus_steps") = 25
        Hub("focus_speed") = 60
        Hub("dc_speed") = 30
        Hub("revision1") = 4
        Hub("revision2") = 2
        Hub("revision3") = 7
        Hub("start_dew1") = 1
        Hub("start_level1") = 40
        OnWindow(Sub(frm)
                     Assert.False(frm.btnFocusIn.Enabled)
                     Click(frm.btnConnect)
                     Assert.Equal("Connected", frm.btnConnect.Text)
                     Assert.True(frm.swiP2.Checked)
                     Assert.False(frm.swiP1.Checked)
                     Assert.Equal("25", frm.txtSteps.Text)
                     Assert.Equal(60, frm.trkSpeed.Value)
                     Assert.Equal(30, frm.trkDCSpeed.Value)
                     ' The three revision values are shown joined by dots.
                     Assert.Equal("4.2.7", frm.lblFirmRev.Text)
                     Assert.True(frm.swiD1.Checked)
                     Assert.Equal(40, frm.trkDew1.Value)
                     Assert.True(frm.btnFocusIn.Enabled)

                     Click(frm.btnConnect)
                     Assert.Equal("Connect", frm.btnConnect.Text)
                     Assert.False(frm.btnFocusIn.Enabled)
                 End Sub)
    End Sub

    <Fact>
    Sub Connect_without_a_hub_says_so()
        ' With the hub file deleted, there is nothing to connect to.
        File.Delete(HubFile)
        OnWindow(Sub(frm)
                     Assert.Equal({"No Mount Hub Pro Controller Detected."}, Answer(Sub() Click(frm.btnConnect)))
                     Assert.False(frm.btnFocusIn.Enabled)
                 End Sub)
    End Sub
End Class
