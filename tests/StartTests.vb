Imports System.Diagnostics

Public Class StartTests
    Inherits HubTest

    <Fact>
    Sub Start_repairs_an_empty_profile_after_saying_so()
        Dim messages As New List(Of String)
        OnWindow(Sub(frm)
                     Assert.Equal({"Power", "Dew Control", "Focus", "Settings", "About"},
                                  frm.NsTabControl1.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text))
                 End Sub, messages)
        Assert.Equal(2, messages.Count)
        Assert.StartsWith("It looks like some focuser ascom values", messages(0))
        Assert.StartsWith("It looks like some SWITCH ascom values", messages(1))
        Assert.Equal("False", Driver("Focuser").GetValue("ASCOM.MHPV4.Focuser", "S_AscomConnect_Focus"))
        Assert.Equal("5000", Driver("Focuser").GetValue("ASCOM.MHPV4.Focuser", "S_CPOS"))
        Assert.Equal("0", Driver("Switch").GetValue("ASCOM.MHPV4Switch.Switch", "D3V"))
    End Sub

    <Fact>
    Sub Minimize_button_minimizes()
        ' Minimizing asks the window manager, so one runs for this test.
        Using manager As Process = Process.Start("openbox")
            Try
                OnWindow(Sub(frm)
                             ' Each try clicks and then waits up to 1 s for the minimized state.
                             ' Wait repeats this for up to ten seconds, in case the window manager
                             ' is not ready for the first clicks.
                             Wait(Function()
                                      Mouse(frm.NsControlButton3, "Click")
                                      Return Pump(Function() frm.WindowState = FormWindowState.Minimized, 1)
                                  End Function, "the window to minimize")
                         End Sub)
            Finally
                manager.Kill()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Exit and the close button end the process, so the program runs as a child here and the
    ''' button is clicked on the screen, where the main window shows it.
    ''' </summary>
    <Theory>
    <InlineData("btnExit")>
    <InlineData("NsControlButton1")>
    Sub Exit_and_the_close_button_end_the_program(button As String)
        ' The button's centre is taken from the in-process window; for example, bounds at (700,
        ' 10) of size 20 × 20 give (710, 20). This point is then used as a position in the child's
        ' window.
        Dim place As Point
        OnWindow(Sub(frm)
                     Dim bounds As Rectangle = frm.Controls.Find(button, True)(0).Bounds
                     place = bounds.Location + New Size(bounds.Width \ 2, bounds.Height \ 2)
                 End Sub)
        ' The child uses the same profile folder through the inherited ASCOM_PROFILE, so the
        ' drivers are marked disconnected again before it starts.
        DriversDisconnected()
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MountHubProV4.exe")
        Using program As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Try
                ' The --sync option waits for the visible window titled exactly "Mount Hub Pro
                ' V4". The pointer is then moved to the point relative to that window and clicked
                ' with the left button.
                Run("xdotool", "search --sync --onlyvisible --name ""^Mount Hub Pro V4$"" mousemove --window %1 " &
                    place.X & " " & place.Y & " click 1")
                Assert.True(program.WaitForExit(20000), "the program did not end")
            Finally
                ' A program still running after the wait is killed, so a failed test leaves no
                ' process behind.
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Fails the test if the tool runs longer than 30 s; its exit code is not checked.
    ''' </summary>
    Private Shared Sub Run(tool As String, args As String)
        Using p As Process = Process.Start(New ProcessStartInfo(tool, args) With {.UseShellExecute = False})
            Assert.True(p.WaitForExit(30000), tool & " did not answer")
        End Using
    End Sub
End Class
