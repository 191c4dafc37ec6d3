' Connects the form to the Mount Hub Pro over two USB HID pipes, one for output reports and one
' for input reports, and takes it through a startup handshake. Every exchange follows one pattern:
' fillbuffer puts a command code and seven more bytes into BufferOut, AHid_Write sends the report,
' emptybuffer zeroes it, and a loop pumps Application.DoEvents until RespCode equals the reply
' code that command expects or the Timeout flag is raised. Form1_Load runs first; it disables
' every control and checks or repairs the ASCOM focuser and switch profile entries.
' btnConnect_Click then opens both pipes, sends 200 and waits for 199, enables the controls and
' calls SetInitialState, which sends its queries in a fixed order; a second click stops the
' timers, deregisters both pipes and disables the controls again. With Option Compare Text every
' string comparison here ignores case, so a label reading "c" still selects Celsius and a profile
' value of "true" still counts as connected.
Option Compare Text

Imports ASCOM.Utilities

Partial Public Class Form1

    '*****************************************************************************
    ' SET ALL DEBUG VARIABLE TO FALSE TO TURN OFF DEBUGGING.. EASY
    '*****************************************************************************

    'First initialise the timeout variable, if the unit does not connect within a second then timeout will cause the comms to try again
    Dim BufferIn(9) As Byte
    ''' <summary>
    ''' VB array bounds are upper bounds, so BufferOut(9) holds ten bytes; fillbuffer and
    ''' emptybuffer touch only indices 0 to 7, which matches the 8-byte report size set in
    ''' btnConnect_Click, and indices 8 and 9 are not written here.
    ''' </summary>
    Dim BufferOut(9) As Byte
    ''' <summary>
    ''' btnConnect_Click reads this flag to choose between connecting and disconnecting; it becomes
    ''' True only after both pipes are found, and becomes False again on a failed detect or a
    ''' disconnect.
    ''' </summary>
    Dim isconnected As Boolean = False
    Dim AppName As String = "Mount Hub Pro v4"
    ''' <summary>
    ''' Only cleared and read in this file. Each wait loop checks it after every DoEvents pass,
    ''' clears it and gives up that wait, so for a loop to end without its reply the flag must be
    ''' raised by code that runs during DoEvents.
    ''' </summary>
    Dim Timeout As Boolean = False
    ''' <summary>
    ''' Counts abandoned waits; the save, SetInitialState and power switch loops add to it, but the
    ''' 199 handshake loop in btnConnect_Click does not and reports its timeout in a message box
    ''' instead.
    ''' </summary>
    Dim numtimeout As Integer = 0

    ''' <summary>
    ''' Each of these arrays holds six values, indices 0 to 5.
    ''' </summary>
    Dim hum_array(5) As Single
    Dim temp_array(5) As Single

    ' IMPORTANT GLOBALS THAT SEND COMMANDS AROUND PIC AND ASCOM

    Dim CurrentDPPosition As Integer 'Current dew heater position
    Dim TargetDPPosition As Integer 'Target dew heater position

    Dim FocusMoving As Integer 'Flag to indicate movement
    Dim IsStep As String 'Stepper '1'

    Dim AscomTemp As Single
    Dim TempComp As Integer
    Dim TempCoeff As Single
    Dim AscomConnect_Focus As String
    Dim AscomConnect_Switch As String

    '---------------------------------------SWITCHES-------------------------------
    Dim pwm1_state As Integer
    Dim pwm2_state As Integer
    Dim pwm3_state As Integer
    Dim pwm1_stateonstart As Integer
    Dim pwm2_stateonstart As Integer
    Dim pwm3_stateonstart As Integer
    Dim portfilters() As String
    ''' <summary>
    ''' Starts True and Form1_Load sets it False, so the power switch handlers send nothing until
    ''' Load has finished.
    ''' </summary>
    Dim startup As Boolean = True

    ''' <summary>
    ''' Set True at the end of a connect, including one whose handshake timed out, and False on
    ''' disconnect.
    ''' </summary>
    Dim enable_save As Boolean = False
    Public sett As String

    Dim settingstart As Integer = 0

    Dim ascomfocusconstep As String
    Dim ascomfocusspeed As String
    Dim ascomfocuscont As String
    Dim ascomfocusstepper As String

    Dim numberofsavestate As Integer
    Dim pos As Integer

    Dim backlash As Integer = 0

    Dim savestep As Boolean
    Dim savedc As Boolean
    Dim savecont As Boolean
    Dim savespeed As Boolean

    Dim m_HID As HIDclass
    Dim m_Qualifier As HIDclass.Qualifier

    Dim timerrunning As Boolean = False
    Dim DCCONTIN As Integer = 124 'Continuous move DC focuser increase
    Dim DCCONTOUT As Integer = 120 'Continuous move DC focuser decrease
    Dim DCSTEPIN As Integer = 55 'Stepper increase - the steps are defined by what ascom focus driver sends to the MHP
    Dim DCSTEPOUT As Integer = 56 'Stepper decrease - as above

    Dim DCCONTINBR As Integer = 126 'Variables are set as above but with backlash added
    Dim DCCONTOUTBR As Integer = 122
    Dim STCONTIN As Integer = 110
    Dim STCONTOUT As Integer = 114
    Dim STSTEPIN As Integer = 66
    Dim STSTEPOUT As Integer = 68
    Dim STCONTINBR As Integer = 112
    Dim STCONTOUTBR As Integer = 116

#Disable Warning IDE0044 ' Add readonly modifier
    Dim debug As Boolean = False 'Used for setting specific debug points in the program, turned on by the form1 menu.
#Enable Warning IDE0044 ' Add readonly modifier

    Dim firstfocus As Boolean = True
    ''' <summary>
    ''' Form1_Load uses these ProgIDs as keys in the ASCOM Profile store; an ID is only found there
    ''' while the Profile's DeviceType matches its driver type.
    ''' </summary>
    Private Shared s_csDriverID_DC As String = "ASCOM.MHP4DCFocus.Focuser"
    Private Shared s_csDriverID_stepper As String = "ASCOM.MHPV4.Focuser"
    Private Shared s_csDriverID_switch As String = "ASCOM.MHPV4Switch.Switch"  ' Gets the COM object name

    Dim ascom_stepper_installed As Boolean = False
    Dim ascom_dc_installed As Boolean = False
    Dim ascom_stepper_connected As Boolean = False
    Dim ascom_switch_connected As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

#Disable Warning IDE0051 ' Remove unused private members
    ''' <summary>
    ''' Sends command 10 and waits until RespCode reads 10, or until Timeout is raised, in which
    ''' case it counts the timeout and leaves the handler.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click


        Dim wrote As UInt32
        fillbuffer(10, 0, 0, 0, 0, 0, 0, 0)

        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000
        While RespCode <> 10
            Application.DoEvents()
            If Timeout Then
                ' Each wait in this file writes its own code to lblTimeoutSrc when it gives up, so
                ' the label shows which wait timed out last; this one writes "1".
                lblTimeoutSrc.Text = "1"
                Timeout = False
                numtimeout += 1
                Exit Sub
            End If

        End While

    End Sub
#Enable Warning IDE0051 ' Remove unused private members


    ''' <summary>
    ''' Greys out every focuser, power, dew, timer, limit, filter and settings control so none of
    ''' them can start a command; Form1_Load and the disconnect branch call it.
    ''' </summary>
    Private Sub disablecontrols()
        btnFocusIn.Enabled = False
        btnFocusOut.Enabled = False
        rdoCont.Enabled = False
        rdoSteps.Enabled = False
        rdoStepperMode.Enabled = False
        rdoDCMode.Enabled = False
        trkSpeed.Enabled = False
        trkDCSpeed.Enabled = False
        chkTempComp.Enabled = False
        txtNewPos.Enabled = False
        btnGo1.Enabled = False
        btnGo2.Enabled = False
        btnGo3.Enabled = False
        btnGo4.Enabled = False
        btnSlew.Enabled = False
        btnPosSet.Enabled = False
        rdoDegC.Enabled = False
        rdoDegF.Enabled = False
        btnTrain.Enabled = False
        txtPort1.Enabled = False
        txtPort2.Enabled = False
        txtPort3.Enabled = False
        txtPort4.Enabled = False
        txtDewName1.Enabled = False
        txtDewName2.Enabled = False
        txtDewName3.Enabled = False
        swiP1.Enabled = False
        swiP2.Enabled = False
        swiP3.Enabled = False
        swiP4.Enabled = False
        btn_Timer1.Enabled = False
        btn_timer2.Enabled = False
        btn_timer3.Enabled = False
        btn_timer4.Enabled = False
        chkLim1.Enabled = False
        chkLim2.Enabled = False
        chkLim3.Enabled = False
        chkLim4.Enabled = False
        btnSave.Enabled = False
        trkDew1.Enabled = False
        trkDew2.Enabled = False
        trkDew3.Enabled = False
        swiD1.Enabled = False
        swiD2.Enabled = False
        swiD3.Enabled = False
        chkRev.Enabled = False
        btn_Dewstartup.Enabled = False
        txtDP1.Enabled = False
        txtDP2.Enabled = False
        txtDP3.Enabled = False
        txtDP4.Enabled = False
        txtDP5.Enabled = False
        txtDP6.Enabled = False
        txtDP7.Enabled = False
        txtFil1.Enabled = False
        txtFil2.Enabled = False
        txtFil3.Enabled = False
        txtFil4.Enabled = False
        txtFil5.Enabled = False
        txtFil6.Enabled = False
        txtFil7.Enabled = False
        btnFil1.Enabled = False
        btnFil2.Enabled = False
        btnFil3.Enabled = False
        btnFil4.Enabled = False
        btnFil5.Enabled = False
        btnFil6.Enabled = False
        btnFil7.Enabled = False
        btnSave.Enabled = False
        btnMySet.Enabled = False

    End Sub

    ''' <summary>
    ''' Reverses disablecontrols once a connection is made; it also enables the three lblDewAmp
    ''' labels, which disablecontrols leaves unchanged.
    ''' </summary>
    Private Sub enablecontrols()
        btnFocusIn.Enabled = True
        btnFocusOut.Enabled = True
        rdoCont.Enabled = True
        rdoSteps.Enabled = True
        rdoStepperMode.Enabled = True
        rdoDCMode.Enabled = True
        trkSpeed.Enabled = True
        trkDCSpeed.Enabled = True
        chkTempComp.Enabled = True
        txtNewPos.Enabled = True
        btnGo1.Enabled = True
        btnGo2.Enabled = True
        btnGo3.Enabled = True
        btnGo4.Enabled = True
        btnSlew.Enabled = True
        btnPosSet.Enabled = True
        rdoDegC.Enabled = True
        rdoDegF.Enabled = True
        btnTrain.Enabled = True
        txtPort1.Enabled = True
        txtPort2.Enabled = True
        txtPort3.Enabled = True
        txtPort4.Enabled = True
        txtDewName1.Enabled = True
        txtDewName2.Enabled = True
        txtDewName3.Enabled = True
        swiP1.Enabled = True
        swiP2.Enabled = True
        swiP3.Enabled = True
        swiP4.Enabled = True
        btn_Timer1.Enabled = True
        btn_timer2.Enabled = True
        btn_timer3.Enabled = True
        btn_timer4.Enabled = True
        chkLim1.Enabled = True
        chkLim2.Enabled = True
        chkLim3.Enabled = True
        chkLim4.Enabled = True
        btnSave.Enabled = True
        trkDew1.Enabled = True
        trkDew2.Enabled = True
        trkDew3.Enabled = True
        swiD1.Enabled = True
        swiD2.Enabled = True
        swiD3.Enabled = True
        btn_Dewstartup.Enabled = True
        lblDewAmp2.Enabled = True
        lblDewAmp1.Enabled = True
        lblDewAmp3.Enabled = True


        chkRev.Enabled = True
        txtDP1.Enabled = True
        txtDP2.Enabled = True
        txtDP3.Enabled = True
        txtDP4.Enabled = True
        txtDP5.Enabled = True
        txtDP6.Enabled = True
        txtDP7.Enabled = True
        txtFil1.Enabled = True
        txtFil2.Enabled = True
        txtFil3.Enabled = True
        txtFil4.Enabled = True
        txtFil5.Enabled = True
        txtFil6.Enabled = True
        txtFil7.Enabled = True
        btnFil1.Enabled = True
        btnFil2.Enabled = True
        btnFil3.Enabled = True
        btnFil4.Enabled = True
        btnFil5.Enabled = True
        btnFil6.Enabled = True
        btnFil7.Enabled = True
        btnSave.Enabled = True
        btnMySet.Enabled = True

    End Sub


    ''' <summary>
    ''' Copies b1, the command code, into BufferOut(0) and the next seven bytes into indices 1 to 7,
    ''' so fillbuffer(200, 0, 0, 0, 0, 0, 0, 0) leaves BufferOut starting 200 followed by seven
    ''' zeros. b6 to b8 default to 0, though every call in this file passes all eight. The result is
    ''' always True and carries no error.
    ''' </summary>
    Public Function fillbuffer(ByVal b1 As Byte, ByVal b2 As Byte, ByVal b3 As Byte, ByVal b4 As Byte, ByVal b5 As Byte, Optional b6 As Byte = 0, Optional b7 As Byte = 0, Optional b8 As Byte = 0) As Boolean
        BufferOut(0) = b1
        BufferOut(1) = b2
        BufferOut(2) = b3
        BufferOut(3) = b4
        BufferOut(4) = b5
        BufferOut(5) = b6
        BufferOut(6) = b7
        BufferOut(7) = b8
        Return True

    End Function

    ''' <summary>
    ''' Zeroes the eight bytes fillbuffer sets; each write in this file calls it right after
    ''' AHid_Write, so BufferOut is all zero between commands.
    ''' </summary>
    Private Sub emptybuffer()
        BufferOut(0) = 0
        BufferOut(1) = 0
        BufferOut(2) = 0
        BufferOut(3) = 0
        BufferOut(4) = 0
        BufferOut(5) = 0
        BufferOut(6) = 0
        BufferOut(7) = 0
    End Sub


#Disable Warning IDE0051 ' Remove unused private members
    ''' <summary>
    ''' Toggles the connection: while isconnected is False it opens both pipes, runs the 200/199
    ''' handshake and loads the device state; otherwise it tears the connection down. btnExit is
    ''' hidden during the click and shown again at the end, or just before the failed-detect exit.
    ''' </summary>
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
#Enable Warning IDE0051 ' Remove unused private members

        Dim wrote As UInt32
        btnExit.Visible = False
        connect_set()
        If isconnected = False Then 'then must want to connect
            btnConnect.Text = "Connecting"
            ' DoEvents repaints the button with "Connecting" before the 50 ms sleep blocks the UI
            ' thread.
            Application.DoEvents()
            Threading.Thread.Sleep(50) ' Give the MHP time to connect

            _outputCount1 = 0

            ' Both pipes are registered with the same _vid and _pid values and an 8-byte report,
            ' so both open the same device. The last argument is the report type of each pipe.
            _vid1 = VendorID
            _pid1 = ProductID
            _repID1 = 0
            _repSize1 = 8
            ' _register1 keeps the AHid_Register result, but the connect decides whether the pipe
            ' is usable only from the AHid_Find call that follows.
            _register1 = AHid_Register(_OBS_OUT_PIPE, _vid1, _pid1, -1, _repID1, _repSize1, AHID_REP_TYPE_INT_OUT)

            ' When AHid_Find fails the pipe is deregistered at once and its handle reset to 0, the
            ' same value the disconnect branch leaves behind.
            If AHid_Find(_OBS_OUT_PIPE) = AHID_OK Then
                _connected1 = True
                _attached1 = True
            Else
                _connected1 = False
                _attached1 = False
                AHid_Deregister(_OBS_OUT_PIPE)
                _OBS_OUT_PIPE = 0
            End If

            _inputCount2 = 0
            _vid2 = VendorID
            _pid2 = ProductID
            _repID2 = 0
            _repSize2 = 8
            ' The input pipe goes through the same steps as the output pipe; apart from the fields
            ' they write, the two differ only in report type, AHID_REP_TYPE_INT_IN here.
            _register2 = AHid_Register(_OBS_IN_PIPE, _vid2, _pid2, -1, _repID2, _repSize2, AHID_REP_TYPE_INT_IN)


            If AHid_Find(_OBS_IN_PIPE) = AHID_OK Then
                _connected2 = True
                _attached2 = True
            Else
                _connected2 = False
                _attached2 = False
                AHid_Deregister(_OBS_IN_PIPE)
                _OBS_IN_PIPE = 0
            End If

            ' Either pipe missing stops the connect: the message is shown, isconnected stays False
            ' and btnExit returns, so the next click repeats the whole sequence.
            If _connected1 = False Or _connected2 = False Then
                MessageBox.Show("No Mount Hub Pro Controller Detected.", AppName, MessageBoxButtons.OK)
                isconnected = False 'this will prevent any "send" 
                btnConnect.Text = "Connect"
                btnExit.Visible = True
                Exit Sub
            End If
            btnConnect.Text = "Connected"
            isconnected = True ' this will enable "readin" responses and put in the connected electronic record 
            ' tmr_min starts before the handshake, so its ticks already run during the DoEvents
            ' loop below.
            tmr_min.Start() ' The timer is used to refresh the things in the dashboard
            ' Clearing RespCode means a 199 left from an earlier session cannot end the wait
            ' before the device answers.
            RespCode = 0

            fillbuffer(200, 0, 0, 0, 0, 0, 0, 0)

            _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)

            emptybuffer()

            ' Unlike the other waits in this file, this one clears Timeout and restarts tmrTimeout
            ' before looping, so a flag left by an earlier wait cannot end it at once.
            tmrTimeout.Interval = 4000
            Timeout = False
            tmrTimeout.Enabled = True
            tmrTimeout.Start()
            ' The loop leaves when RespCode becomes 199, or after saying so on a timeout. DoEvents
            ' keeps the form and its timers processing messages while it spins.
            While RespCode <> 199
                Application.DoEvents()
                If Timeout Then
                    Timeout = False
                    lblTimeoutSrc.Text = "2"
                    MsgBox("MHP detected but not responding.", MsgBoxStyle.Critical, AppName)
                    Exit While
                End If

            End While
            ' Reached whether 199 arrived or the wait timed out: the connect carries on, setting
            ' start_temp to 5, starting the temperature and humidity timer, enabling the controls
            ' and running SetInitialState.
            start_temp = 5

            tmrTempHum.Start()

            enablecontrols()

            SetInitialState()

            ' Set only after SetInitialState returns, which includes its early return on a
            ' timeout.
            enable_save = True


        Else
            ' The timers stop before the pipes are released; the input pipe is deregistered before
            ' the output pipe, and both handles end at 0, as after a failed find.
            Application.DoEvents()
            tmrTempHum.Stop()
            btnConnect.Text = "Connect"
            isconnected = False
            tmr_min.Stop()

            _connected2 = False
            _attached2 = False

            Call AHid_Deregister(_OBS_IN_PIPE)
            _OBS_IN_PIPE = 0

            _connected1 = False
            _attached1 = False
            Call AHid_Deregister(_OBS_OUT_PIPE)
            _OBS_OUT_PIPE = 0
            disablecontrols()
            enable_save = False
        End If
        ' Reached on both the connect and disconnect paths, but not on the failed-detect exit,
        ' which restores btnExit itself.
        btnExit.Visible = True

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Sends five queries in order, 14, 64, 132, 20 and 28, and waits after each for a reply code
    ''' equal to the command sent. RespCode is not cleared between them; this still works because
    ''' each wait looks for a different code, so a reply left by one query, say 14, cannot satisfy
    ''' the next wait for 64. A timed-out wait is abandoned and the next query still goes out,
    ''' except after the last one.
    ''' </summary>
    Private Sub SetInitialState()

        '****************************************************************************************************************************
        'Set initial switch, dc focuser, timers, limits, speed power state, current focus position stepper and DC, read temp
        '****************************************************************************************************************************

        '********************************************SWITCHES****************************************************************************
        Dim wrote As UInt32
        fillbuffer(14, 0, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000
        While RespCode <> 14
            If Timeout Then
                Timeout = False
                numtimeout += 1
                lblTimeoutSrc.Text = "3"
                Exit While
            End If
            Application.DoEvents()
        End While

        ' Only switches whose power state is True are touched, and only to check them; a switch
        ' that is already checked stays checked when its state is False.
        If power1_state Then swiP1.Checked = True
        If power2_state Then swiP2.Checked = True
        If power3_state Then swiP3.Checked = True
        If power4_state Then swiP4.Checked = True

        '*************************************** GET PWM SETTINGS *********************************************
        fillbuffer(64, 0, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000
        While RespCode <> 64
            If Timeout Then
                Timeout = False
                numtimeout += 1
                lblTimeoutSrc.Text = "4"
                Exit While
            End If
            Application.DoEvents()
        End While

        '*******************************************TIMERS*****************************************************************************
        fillbuffer(132, 0, 0, 0, 0, 0, 0, 0)
        ' On a timeout this wait writes no code to lblTimeoutSrc, so the label keeps whatever an
        ' earlier timeout wrote.
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000
        While RespCode <> 132
            If Timeout Then
                Timeout = False
                numtimeout += 1

                Exit While
            End If
            Application.DoEvents()
        End While

        '********************************************************Current firmware revision **********************************************
        fillbuffer(20, 0, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000
        While RespCode <> 20
            If Timeout Then
                Timeout = False
                numtimeout += 1
                lblTimeoutSrc.Text = "5"
                Exit While
            End If
            Application.DoEvents()
        End While
        ' Shows firmwarerev as it stands once the wait ends, which after a timeout is whatever
        ' value it already held.
        lblFirmRev.Text = firmwarerev

        '***************************************************GET MAX DEVICES OF EACH KIND *******************************************

        fillbuffer(28, 0, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000
        While RespCode <> 28
            If Timeout Then
                Timeout = False
                numtimeout += 1
                lblTimeoutSrc.Text = "68"
                ' Exit Sub has the same effect as Exit While here, since nothing follows the loop.
                Exit Sub 'If we get to here then  goodbye as we're finished

            End If
            Application.DoEvents()
        End While


    End Sub
#Disable Warning IDE0051 ' Remove unused private members
    ''' <summary>
    ''' Puts the form in a known offline state and prepares the ASCOM Profile before any connection:
    ''' the power, timer and limit flags are cleared, every control is disabled, startup is turned
    ''' off and the radio buttons are synced from the mode labels.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
#Enable Warning IDE0051 ' Remove unused private members

        txtSpeed.Visible = False



        power1_state = False
        power2_state = False
        power3_state = False
        power4_state = False
        timer1_state = False
        timer2_state = False
        timer3_state = False
        timer4_state = False
        lim1_state = False
        lim2_state = False
        lim3_state = False
        lim4_state = False

        disablecontrols()

        startup = False

        ' Each label checks one radio button of its pair; any other label text leaves both buttons
        ' as they were.
        If lblUnit.Text = "C" Then rdoDegC.Checked = True
        If lblUnit.Text = "F" Then rdoDegF.Checked = True

        If lblMode.Text = "D" Then rdoDCMode.Checked = True
        If lblMode.Text = "S" Then rdoStepperMode.Checked = True

        If lblContStep.Text = "C" Then rdoCont.Checked = True
        If lblContStep.Text = "S" Then rdoSteps.Checked = True

        ' One Profile object serves both driver types; its DeviceType is switched between
        ' "Focuser" and "Switch" before each group of reads and writes, because the store files
        ' driver entries under their device type.
        Dim conform As ASCOM.Utilities.Profile = New ASCOM.Utilities.Profile() With {.DeviceType = "Focuser"} ' Access to the ASCOM Profile store


        ' Check if ASCOM stepper instaleld

        Try
            ' Any exception while reading S_AscomConnect_Focus or converting it with CBool takes
            ' the repair path below, which writes default values for the stepper driver's entries;
            ' if that also throws, the driver is reported as not installed and Load goes on.
            ascom_stepper_connected = CBool(conform.GetValue(s_csDriverID_stepper, "S_AscomConnect_Focus"))

        Catch ex As Exception
            MsgBox("It looks like some focuser ascom values are not set up correctly, MHPV4 will now set the ascom profile correctly.", MsgBoxStyle.OkOnly, AppName)
            Try
                conform.CreateSubKey(s_csDriverID_stepper, "AscomTemp")
                conform.WriteValue(s_csDriverID_stepper, "AscomTemp", "0.00")
                conform.CreateSubKey(s_csDriverID_stepper, "S_AscomConnect_Focus")
                conform.WriteValue(s_csDriverID_stepper, "S_AscomConnect_Focus", "False")
                conform.CreateSubKey(s_csDriverID_stepper, "S_APOS")
                conform.WriteValue(s_csDriverID_stepper, "S_APOS", "5000")
                conform.CreateSubKey(s_csDriverID_stepper, "S_CPOS")
                conform.WriteValue(s_csDriverID_stepper, "S_CPOS", "5000")
                conform.CreateSubKey(s_csDriverID_stepper, "S_Moving")
                conform.WriteValue(s_csDriverID_stepper, "S_Moving", "0")
                conform.CreateSubKey(s_csDriverID_stepper, "TempComp")
                conform.WriteValue(s_csDriverID_stepper, "TempComp", "0")
                conform.CreateSubKey(s_csDriverID_stepper, "IsStep")
                conform.WriteValue(s_csDriverID_stepper, "IsStep", "0")
            Catch ex2 As Exception
                MsgBox("The MHP Stepper ASCOM Driver(s) is not installed!.  Please ensure you have the latest version of the ASCOM platform installed and then reinstall this software", MsgBoxStyle.OkOnly, AppName)
            End Try
        End Try

        conform.DeviceType = "Switch"

        Try
            ' The switch driver follows the same pattern: a failed read or conversion rewrites the
            ' connect flag as "False" and the S1 to S4, D1 to D3 and D1V to D3V entries as "0".
            ascom_switch_connected = CBool(conform.GetValue(s_csDriverID_switch, "S_AscomConnect_Switch"))


        Catch ex As Exception
            MsgBox("It looks like some SWITCH ascom values are not set up correctly, MHPV4 will now set the ascom profile correctly.", MsgBoxStyle.OkOnly, AppName)
            Try
                conform.CreateSubKey(s_csDriverID_switch, "S_AscomConnect_Switch")
                conform.WriteValue(s_csDriverID_switch, "S_AscomConnect_Switch", "False")
                conform.CreateSubKey(s_csDriverID_switch, "S1")
                conform.WriteValue(s_csDriverID_switch, "S1", "0")
                conform.CreateSubKey(s_csDriverID_switch, "S2")
                conform.WriteValue(s_csDriverID_switch, "S2", "0")
                conform.CreateSubKey(s_csDriverID_switch, "S3")
                conform.WriteValue(s_csDriverID_switch, "S3", "0")
                conform.CreateSubKey(s_csDriverID_switch, "S4")
                conform.WriteValue(s_csDriverID_switch, "S4", "0")

                conform.CreateSubKey(s_csDriverID_switch, "D1")
                conform.WriteValue(s_csDriverID_switch, "D1", "0")
                conform.CreateSubKey(s_csDriverID_switch, "D2")
                conform.WriteValue(s_csDriverID_switch, "D2", "0")
                conform.CreateSubKey(s_csDriverID_switch, "D3")
                conform.WriteValue(s_csDriverID_switch, "D3", "0")
                conform.CreateSubKey(s_csDriverID_switch, "D1V")
                conform.WriteValue(s_csDriverID_switch, "D1V", "0")
                conform.CreateSubKey(s_csDriverID_switch, "D2V")
                conform.WriteValue(s_csDriverID_switch, "D2V", "0")
                conform.CreateSubKey(s_csDriverID_switch, "D3V")
                conform.WriteValue(s_csDriverID_switch, "D3V", "0")

            Catch ex2 As Exception
                MsgBox("The MHP Switch ASCOM Driver(s) is not installed!.  Please ensure you have the latest version of the ASCOM platform installed and then reinstall this software", MsgBoxStyle.OkOnly, "Mount Hub Pro V4")
            End Try

        End Try

        Try
            ' DeviceType goes back to "Focuser" here because the switch block above left it on
            ' "Switch".
            conform.DeviceType = "Focuser"
            ' We need to make sure that the ASCOM positions are correctly set tp what they were when we quit!
            conform.WriteValue(s_csDriverID_stepper, "S_APOS", conform.GetValue(s_csDriverID_stepper, "S_CPOS")) 'If the ascom value is assumed to be current.

            'We need to test and see if the ASCOM dirver is connected when MHP starts, if it is not then we need to set the value to false or it will cause the switch and other ascoms not to initialise 
            If conform.GetValue(s_csDriverID_stepper, "S_AscomConnect_Focus") = "True" Then
                'Need to pop up an input box to see if we are actually connected, occasionally MHP thinks it is connected but it isn't
                If MessageBox.Show("MHP thinks ASCOM Focus driver is connected.  Is this the case?!", AppName, MessageBoxButtons.YesNo) = DialogResult.No Then
                    ' Only an explicit No rewrites the flag; Yes leaves "True" in place, and the
                    ' switch flag below is handled the same way.
                    conform.WriteValue(s_csDriverID_stepper, "S_AscomConnect_Focus", "False")
                End If
            End If

            conform.DeviceType = "Switch"
            'Need to pop up an input box to see if we are actually connected, occasionally MHP thinks it is connected but it isn't
            If conform.GetValue(s_csDriverID_switch, "S_AscomConnect_Switch") = "True" Then
                If MessageBox.Show("MHP thinks ASCOM Switch driver is connected.  Is this the case?!", AppName, MessageBoxButtons.YesNo) = DialogResult.No Then
                    'Actually we were just wrong about switch ascom connection, and it's currently false
                    conform.WriteValue(s_csDriverID_switch, "S_AscomConnect_Switch", "False")
                End If
            End If
        Catch ex As Exception
            ' A driver whose profile can't be read or written has been reported above, and Load
            ' carries on without it.
        End Try

    End Sub
#Disable Warning IDE0051 ' Remove unused private members
    ''' <summary>
    ''' Port 1 sends 100 to switch on and 99 to switch off. Ports 2 to 4 use 98/97, 96/95 and 94/93.
    ''' Every one of them clears RespCode and waits for reply 101, whatever the port or direction.
    ''' Nothing is sent while startup is True.
    ''' </summary>
    Private Sub swiP1_CheckedChanged(sender As Object) Handles swiP1.CheckedChanged
#Enable Warning IDE0051 ' Remove unused private members

        Dim wrote As UInt32
        If startup = False Then
            ' The checked state after the change picks the command: checked sends the on code,
            ' unchecked sends the off code.
            If swiP1.Checked Then

                RespCode = 0
                fillbuffer(100, 0, 0, 0, 0, 0, 0, 0)

                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()

                tmrTimeout.Interval = 4000 'Set back to default value
                curr1 = 0
                While RespCode <> 101
                    If Timeout Then
                        Timeout = False
                        numtimeout += 1
                        lblTimeoutSrc.Text = "6"
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                ' power1_state follows the switch once the wait ends, whether reply 101 came or
                ' the wait timed out.
                power1_state = True
            Else
                RespCode = 0
                fillbuffer(99, 0, 0, 0, 0, 0, 0, 0)

                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()

                tmrTimeout.Interval = 4000 'Set back to default value
                curr1 = 0
                While RespCode <> 101
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "7"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                power1_state = False
            End If
        End If
    End Sub

#Disable Warning IDE0051 ' Remove unused private members
    Private Sub swiP2_CheckedChanged(sender As Object) Handles swiP2.CheckedChanged
#Enable Warning IDE0051 ' Remove unused private members


        Dim wrote As UInt32
        If startup = False Then
            If swiP2.Checked Then
                RespCode = 0
                fillbuffer(98, 0, 0, 0, 0, 0, 0, 0)

                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000 'Set back to default value
                curr1 = 0
                While RespCode <> 101
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "8"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                ' As for port 1, power2_state is updated even when the wait for 101 timed out.
                power2_state = True
            Else
                RespCode = 0
                fillbuffer(97, 0, 0, 0, 0, 0, 0, 0)

                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000 'Set back to default value
                curr1 = 0
                While RespCode <> 101
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "9"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                power2_state = False

            End If


        End If

    End Sub
#Disable Warning IDE0051 ' Remove unused private members
    Private Sub swiP3_CheckedChanged(sender As Object) Handles swiP3.CheckedChanged
#Enable Warning IDE0051 ' Remove unused private members

        Dim wrote As UInt32
        If startup = False Then
            If swiP3.Checked Then
                RespCode = 0
                fillbuffer(96, 0, 0, 0, 0, 0, 0, 0)

                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()

                tmrTimeout.Interval = 4000 'Set back to default value
                curr1 = 0
                While RespCode <> 101
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "10"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                ' power3_state is set after the wait whatever its outcome; the on and off waits
                ' write codes "10" and "11" when they time out.
                power3_state = True
            Else
                RespCode = 0
                fillbuffer(95, 0, 0, 0, 0, 0, 0, 0)

                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000 'Set back to default value
                curr1 = 0
                While RespCode <> 101
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "11"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While

                power3_state = False
            End If
        End If
    End Sub
#Disable Warning IDE0051 ' Remove unused private members
    Private Sub swiP4_CheckedChanged(sender As Object) Handles swiP4.CheckedChanged
#Enable Warning IDE0051 ' Remove unused private members
        Dim wrote As UInt32

        If startup = False Then
            If swiP4.Checked Then
                RespCode = 0
                fillbuffer(94, 0, 0, 0, 0, 0, 0, 0)

                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000 'Set back to default value
                curr1 = 0
                While RespCode <> 101
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "12"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While

                ' As for the other ports, power4_state follows the switch after the wait, and
                ' codes "12" and "13" mark this port's timed-out on and off waits.
                power4_state = True
            Else
                RespCode = 0
                fillbuffer(93, 0, 0, 0, 0, 0, 0, 0)

                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000 'Set back to default value
                curr1 = 0
                While RespCode <> 101
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "13"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While

                power4_state = False
            End If
        End If
    End Sub

End Class
