Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading
Imports ASCOM.Utilities

' The tests share the process's settings (MHP_DEVICE, ASCOM_PROFILE), so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test runs on this one UI thread, as the program's own thread: Form1's default instance,
''' its timers and the hub's posted messages all belong to it.
''' </summary>
Friend Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)

    Sub New()
        ' The settings that Save writes go to a folder of the tests' own.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Path.GetTempPath(), "mhp-settings-" & Guid.NewGuid().ToString("N")))
        Dim t As New Thread(Sub()
                                For Each a As Action In work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
    End Sub

    Sub Run(body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub
End Module

''' <summary>
''' The program's application framework, to create the main window as My.Application does.
''' </summary>
Friend Class Starter
    Inherits Global.Mount_Hub_Pro_V4.My.MyApplication

    Function MainWindow() As Form1
        OnCreateMainForm()
        Return CType(MainForm, Form1)
    End Function
End Class

''' <summary>
''' A test's own hub state file and ASCOM profile folder, and the main window on them.
''' </summary>
Public MustInherit Class HubTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "mhp-" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly HubFile As String = Path.Combine(Folder, "hub.txt")

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        File.WriteAllText(HubFile, "position=5000" & vbLf & "dc_position=5000" & vbLf)
        Environment.SetEnvironmentVariable("MHP_DEVICE", HubFile)
        Environment.SetEnvironmentVariable("ASCOM_PROFILE", Path.Combine(Folder, "profile"))
    End Sub

    ''' <summary>
    ''' The drivers' side of the profile, with both drivers disconnected unless a test says more.
    ''' </summary>
    Protected Function Driver(deviceType As String) As Profile
        Return New Profile With {.DeviceType = deviceType}
    End Function

    Protected Sub DriversDisconnected()
        Driver("Focuser").WriteValue("ASCOM.MHPV4.Focuser", "S_AscomConnect_Focus", "False")
        Driver("Switch").WriteValue("ASCOM.MHPV4Switch.Switch", "S_AscomConnect_Switch", "False")
    End Sub

    ''' <summary>
    ''' Starts the main window on the UI thread, runs the test on it and closes it. Message boxes
    ''' shown while it starts are answered and their texts kept in startMessages.
    ''' </summary>
    Protected Sub OnWindow(body As Action(Of Form1), Optional startMessages As List(Of String) = Nothing)
        If startMessages Is Nothing Then DriversDisconnected()
        Ui.Run(Sub()
                   Dim frm As Form1 = New Starter().MainWindow()
                   Try
                       Dim texts As List(Of String) = Answer(Sub() frm.Show())
                       If startMessages IsNot Nothing Then startMessages.AddRange(texts)
                       Pump(Function() frm.Visible)
                       body(frm)
                   Finally
                       frm.Dispose()
                       Application.DoEvents()
                       Global.Mount_Hub_Pro_V4.My.MySettings.Default.Reset()
                   End Try
               End Sub)
    End Sub

    Protected Sub OnConnected(body As Action(Of Form1))
        OnWindow(Sub(frm)
                     Click(frm.btnConnect)
                     Assert.Equal("Connected", frm.btnConnect.Text)
                     body(frm)
                 End Sub)
    End Sub

    ''' <summary>
    ''' Pumps the window's messages until the condition holds, for ten seconds at most.
    ''' </summary>
    Protected Shared Function Pump(condition As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > until Then Return False
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
        Return True
    End Function

    Protected Shared Sub Wait(condition As Func(Of Boolean), what As String)
        Assert.True(Pump(condition), "waited in vain for " & what)
    End Sub

    ''' <summary>
    ''' Shows the tab that holds the control, as a user does before using it.
    ''' </summary>
    Protected Shared Sub ShowTab(c As Control)
        Dim page As Control = c.Parent
        Do Until page Is Nothing OrElse TypeOf page Is TabPage
            page = page.Parent
        Loop
        If page IsNot Nothing Then DirectCast(page.Parent, TabControl).SelectedTab = DirectCast(page, TabPage)
    End Sub

    Protected Shared Sub Click(b As Button)
        ShowTab(b)
        b.PerformClick()
    End Sub

    ''' <summary>
    ''' Raises a mouse event (MouseDown, MouseUp, MouseClick, MouseWheel) as the pointer does.
    ''' </summary>
    Protected Shared Sub Mouse(c As Control, what As String, Optional button As MouseButtons = MouseButtons.Left, Optional delta As Integer = 0)
        GetType(Control).GetMethod("On" & what, BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(c, {New MouseEventArgs(button, 1, 0, 0, delta)})
    End Sub

    Protected Shared Sub Leave(c As Control)
        GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs the action and answers each message box that it shows; returns their texts.
    ''' </summary>
    Protected Shared Function Answer(act As Action) As List(Of String)
        Dim texts As New List(Of String)
        Using t As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If Not f.Modal Then Continue For
                                       Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       texts.Add(If(field Is Nothing, f.Controls("Label1").Text, CStr(field.GetValue(f))))
                                       f.DialogResult = DialogResult.OK
                                       Exit For
                                   Next
                               End Sub
            t.Start()
            act()
        End Using
        Return texts
    End Function

    ''' <summary>
    ''' A value of the hub's state file, as the hub keeps it.
    ''' </summary>
    Protected Property Hub(key As String) As Double
        Get
            For Each line As String In File.ReadAllLines(HubFile)
                If line.StartsWith(key & "=") Then Return Double.Parse(line.Substring(key.Length + 1), Globalization.CultureInfo.InvariantCulture)
            Next
            Return 0
        End Get
        Set(value As Double)
            Dim lines As List(Of String) = File.ReadAllLines(HubFile).Where(Function(l) Not l.StartsWith(key & "=")).ToList()
            lines.Add(key & "=" & value.ToString(Globalization.CultureInfo.InvariantCulture))
            File.WriteAllLines(HubFile, lines)
        End Set
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub
End Class
