''' <summary>
''' Changes names, filter text, focus values, a current limit and a port timer through the window's
''' controls, then clicks btnMySet. A fresh MySettings instance reads back what was saved, including
''' untouched defaults.
''' </summary>
Public Class SettingsTests
    Inherits HubTest

    <Fact>
    Sub Names_and_settings_follow_and_are_saved()
        OnConnected(Sub(frm)
                        ShowTab(frm.txtPort1)
                        frm.txtPort1.Text = "Scope"
                        Assert.Equal("Scope", frm.grpPwr1.Title)
                        frm.txtDewName2.Text = "Guide"
                        Assert.Equal("Guide", frm.grpDew2.Title)
                        frm.swi_AOT.Checked = True
                        Assert.True(frm.TopMost)

                        ShowTab(frm.txtFil1)
                        frm.txtFil1.Text = "Luminance"
                        Leave(frm.txtFil1)
                        ' Leaving the box cuts "Luminance" to its first five characters.
                        Assert.Equal("Lumin", frm.txtFil1.Text)
                        frm.txtDP1.Text = "35"

                        ShowTab(frm.chkRev)
                        frm.chkRev.Checked = True
                        frm.txtBack.Text = "7"
                        frm.txtPre1.Text = "4321"

                        ShowTab(frm.lbllimw1)
                        ' One right-click is saved as LP1 "0.1" and one on lblhh1 as P1H "01". LP2
                        ' stays "0.0".
                        Mouse(frm.lbllimw1, "MouseClick", MouseButtons.Right)
                        frm.chkLim1.Checked = True
                        Mouse(frm.lblhh1, "MouseClick", MouseButtons.Right)

                        Click(frm.btnMySet)
                        Dim saved As New Global.Mount_Hub_Pro_V4.My.MySettings()
                        Assert.Equal("Scope", saved.Port1Name)
                        Assert.Equal("Guide", saved.Dew2Name)
                        Assert.True(saved.AlwaysOnTop)
                        Assert.Equal("Lumin", saved.textFi1)
                        Assert.Equal("35", saved.textDP1)
                        Assert.True(saved.Reverse)
                        Assert.Equal("7", saved.backlash)
                        Assert.Equal("4321", saved.Pre1)
                        Assert.Equal("0.1", saved.LP1)
                        Assert.True(saved.ENG1)
                        Assert.Equal("01", saved.P1H)
                        Assert.Equal("0.0", saved.LP2)
                        Assert.Equal("Power3", saved.Port3Name)
                        Assert.Equal("C", saved.TempUnit)
                    End Sub)
    End Sub
End Class
