' Four countdown timers are set by editing hour and minute labels with the mouse wheel and mouse
' clicks. A start button turns hhN and mmN into one minute count in timerN_per, and tmr_min_Tick
' counts each running timer down, redrawing the labels and driving the swiP switches and LED
' colours. The shared hhN, mmN, timerN_state and timerN_per fields connect the editors, the
' buttons and the tick handler. Dew heater commands follow one pattern: fillbuffer, AHid_Write to
' the output pipe, emptybuffer, then a DoEvents loop that ends when RespCode echoes the command or
' the Timeout flag is set. Limit checkboxes, settings saving, a temp_comp window and an exit
' button complete the file.
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.PowerPacks
Imports ASCOM.Utilities

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'counter hour - minut for timers
    Private Sub lblhh3_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblhh3.MouseWheel
        ' One wheel notch reports a Delta of 120, so dividing by 120 moves hh3 by one hour per
        ' notch. Both branches add the signed quotient, so the sign of Delta alone sets the
        ' direction.
        If e.Delta > 0 Then
            hh3 += e.Delta / 120
        Else
            hh3 += e.Delta / 120
        End If
        ' Wheel edits wrap rather than clamp: scrolling down from 0 gives 99 and up from 99 gives
        ' 0. A two-notch scroll of 240 from 98 reaches 100, which the next test wraps to 0.
        If hh3 < 0 Then hh3 = 99
        If hh3 > 99 Then hh3 = 0
        ' The "00" format keeps two digits, so 7 shows as 07.
        lblhh3.Text = Format(hh3, "00")
        ' The green LED and "Start Timer" text mark the channel as edited and idle on screen.
        ' timer3_state itself is not touched, so btn_timer3_Click still decides between start and
        ' stop from that flag.
        ledp3.FillColor = Color.Green
        btn_timer3.Text = "Start Timer"
    End Sub
    Private Sub lblhh4_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblhh4.MouseWheel
        ' Timer 4 hours use the same one-hour-per-notch stepping and 0/99 wraparound as the timer
        ' 3 hour wheel.
        If e.Delta > 0 Then
            hh4 += e.Delta / 120
        Else
            hh4 += e.Delta / 120
        End If
        If hh4 < 0 Then hh4 = 99
        If hh4 > 99 Then hh4 = 0
        lblhh4.Text = Format(hh4, "00")
        ledp4.FillColor = Color.Green
        btn_timer4.Text = "Start Timer"
    End Sub
    Private Sub lblhh1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblhh1.MouseClick
        ' Right click adds an hour and left click removes one. Any other button changes nothing
        ' but still refreshes the label, LED and button text.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            hh1 += 1
            ' Click edits clamp at the ends instead of wrapping, so repeated right clicks stop at
            ' 99 and left clicks stop at 0.
            If hh1 > 99 Then hh1 = 99
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            hh1 -= 1
            If hh1 < 0 Then hh1 = 0
        End If
        lblhh1.Text = Format(hh1, "00")
        ledP1.FillColor = Color.Green
        btn_Timer1.Text = "Start Timer"
    End Sub
    ''' <summary>
    ''' Timer 2 hours use the same right-up, left-down clamped editing as timer 1.
    ''' </summary>
    Private Sub lblhh2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblhh2.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            hh2 += 1
            If hh2 > 99 Then hh2 = 99
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            hh2 -= 1
            If hh2 < 0 Then hh2 = 0
        End If
        lblhh2.Text = Format(hh2, "00")
        ledp2.FillColor = Color.Green
        btn_timer2.Text = "Start Timer"
    End Sub
    ''' <summary>
    ''' Clicks clamp timer 3 hours, while the wheel handler for the same label wraps, so the two
    ''' inputs behave differently at 0 and 99.
    ''' </summary>
    Private Sub lblhh3_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblhh3.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            hh3 += 1
            If hh3 > 99 Then hh3 = 99
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            hh3 -= 1
            If hh3 < 0 Then hh3 = 0
        End If
        lblhh3.Text = Format(hh3, "00")
        ledp3.FillColor = Color.Green
        btn_timer3.Text = "Start Timer"
    End Sub
    ''' <summary>
    ''' Timer 4 hours use clamped click editing, mirroring the timer 3 handler.
    ''' </summary>
    Private Sub lblhh4_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblhh4.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            hh4 += 1
            If hh4 > 99 Then hh4 = 99
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            hh4 -= 1
            If hh4 < 0 Then hh4 = 0
        End If
        lblhh4.Text = Format(hh4, "00")
        ledp4.FillColor = Color.Green
        btn_timer4.Text = "Start Timer"
    End Sub
    ''' <summary>
    ''' Minutes step by one per wheel notch and wrap within 0 to 59: down from 0 gives 59 and up
    ''' from 59 gives 0. The hour is left unchanged, with no carry or borrow.
    ''' </summary>
    Private Sub lblmm1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblmm1.MouseWheel
        If e.Delta > 0 Then
            mm1 += e.Delta / 120
        Else
            mm1 += e.Delta / 120
        End If
        If mm1 < 0 Then mm1 = 59
        If mm1 > 59 Then mm1 = 0
        lblmm1.Text = Format(mm1, "00")
        ledP1.FillColor = Color.Green
        btn_Timer1.Text = "Start Timer"
    End Sub
    ''' <summary>
    ''' Timer 2 minutes use the same wheel stepping and 0/59 wraparound.
    ''' </summary>
    Private Sub lblmm2_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblmm2.MouseWheel
        If e.Delta > 0 Then
            mm2 += e.Delta / 120
        Else
            mm2 += e.Delta / 120
        End If
        If mm2 < 0 Then mm2 = 59
        If mm2 > 59 Then mm2 = 0
        lblmm2.Text = Format(mm2, "00")
        ' Led indicators
        ledp2.FillColor = Color.Green
        btn_timer2.Text = "Start Timer"
    End Sub
    ''' <summary>
    ''' Timer 3 minutes use the same wheel stepping and wraparound.
    ''' </summary>
    Private Sub lblmm3_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblmm3.MouseWheel
        If e.Delta > 0 Then
            mm3 += e.Delta / 120
        Else
            mm3 += e.Delta / 120
        End If
        If mm3 < 0 Then mm3 = 59
        If mm3 > 59 Then mm3 = 0
        lblmm3.Text = Format(mm3, "00")
        ' Led indicators
        ledp3.FillColor = Color.Green
        btn_timer3.Text = "Start Timer"
    End Sub
    ''' <summary>
    ''' Timer 4 minutes use the same wheel stepping and wraparound.
    ''' </summary>
    Private Sub lblmm4_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblmm4.MouseWheel
        If e.Delta > 0 Then
            mm4 += e.Delta / 120
        Else
            mm4 += e.Delta / 120
        End If
        If mm4 < 0 Then mm4 = 59
        If mm4 > 59 Then mm4 = 0
        lblmm4.Text = Format(mm4, "00")
        ledp4.FillColor = Color.Green
        btn_timer4.Text = "Start Timer"
    End Sub
    ''' <summary>
    ''' Unlike hour clicks, minute clicks wrap: a right click on 59 gives 00 and a left click on 00
    ''' gives 59, without carrying into the hour.
    ''' </summary>
    Private Sub lblmm1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblmm1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            mm1 += 1
            If mm1 > 59 Then mm1 = 0
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            mm1 -= 1
            If mm1 < 0 Then mm1 = 59
        End If
        lblmm1.Text = Format(mm1, "00")
        ledP1.FillColor = Color.Green
        btn_Timer1.Text = "Start Timer"
    End Sub
    ''' <summary>
    ''' Sends the three dew channel switch states and power levels in one report under command code
    ''' 27. The handler then waits until the device answers with the same code or the timeout flag
    ''' is raised.
    ''' </summary>
    Private Sub btn_Dewstartup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Dewstartup.Click
        Dim state1 As Byte, state2 As Byte, state3 As Byte
        Dim power1 As Byte, power2 As Byte, power3 As Byte
        Dim bytesout As UInt32
        ' Assigning a Boolean to a Byte stores 0 for False and a nonzero value for True, so the
        ' device receives each switch as zero or nonzero.
        state1 = swiD1.Checked
        state2 = swiD2.Checked
        state3 = swiD3.Checked
        ' Each trackbar Value is narrowed into a Byte, so the conversion only succeeds while the
        ' value lies within 0 to 255.
        power1 = trkDew1.Value
        power2 = trkDew2.Value
        power3 = trkDew3.Value
        ' The first argument is the command code that the reply is later matched against. The last
        ' argument is passed as 0.
        fillbuffer(27, state1, state2, state3, power1, power2, power3, 0)
        ' BufferOut, filled by fillbuffer, is written to the output pipe with _repSize1 as the
        ' report size. bytesout receives the written count but is not examined here.
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, bytesout)
        ' emptybuffer is called straight after the write, before waiting for the reply.
        emptybuffer()
        ' tmrTimeout is given a 4000 ms interval. The loop below relies on the Timeout flag being
        ' set True elsewhere when that time runs out.
        tmrTimeout.Interval = 4000
        ' RespCode is updated outside this method. Application.DoEvents lets the message loop run,
        ' so that update or the timeout can arrive while this handler waits.
        Do Until RespCode = 27
            If Timeout Then
                Timeout = False
                ' "67" records which wait ran out, and numtimeout counts timeouts overall. Timeout
                ' is cleared first so the next wait does not exit at once.
                lblTimeoutSrc.Text = "67"
                numtimeout += 1
                Exit Sub
            End If
            Call Application.DoEvents()
        Loop
    End Sub
    Private Sub lblmm2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblmm2.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            mm2 += 1
            If mm2 > 59 Then mm2 = 0
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            mm2 -= 1
            If mm2 < 0 Then mm2 = 59
        End If
        lblmm2.Text = Format(mm2, "00")
        ledp2.FillColor = Color.Green
        btn_timer2.Text = "Start Timer"
    End Sub
    Private Sub lblmm3_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblmm3.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            mm3 += 1
            If mm3 > 59 Then mm3 = 0
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            mm3 -= 1
            If mm3 < 0 Then mm3 = 59
        End If
        lblmm3.Text = Format(mm3, "00")
        ledp3.FillColor = Color.Green
        btn_timer3.Text = "Start Timer"
    End Sub
    Private Sub lblmm4_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblmm4.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            mm4 += 1
            If mm4 > 59 Then mm4 = 0
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            mm4 -= 1
            If mm4 < 0 Then mm4 = 59
        End If
        lblmm4.Text = Format(mm4, "00")
        ledp4.FillColor = Color.Green
        btn_timer4.Text = "Start Timer"
    End Sub
    ''' <summary>
    ''' Applies the percentage typed in txtDP1 to dew channel 1. When that channel is on, it also
    ''' sends the new level with command 220.
    ''' </summary>
    Private Sub btnFil1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFil1.Click
        If IsNumeric(txtDP1.Text) Then
            ' IsNumeric stops non-numeric text before CInt runs. Only the upper limit is tested:
            ' 100 passes and 101 is refused.
            If CInt(txtDP1.Text) < 101 Then
                lblDew1.Text = txtDP1.Text + "%"
                ' The text is converted implicitly to the trackbar's integer Value.
                trkDew1.Value = txtDP1.Text

                ' The switch is turned on before dew1_state is read, so the send below depends on
                ' that flag's value after this assignment.
                swiD1.Checked = True
                If dew1_state = True Then
                    Dim bytesout As UInt32
                    ' The percentage is scaled to a byte range by 2.55: 40 gives about 102 and 100
                    ' gives about 255, before conversion to Byte.
                    fillbuffer(220, trkDew1.Value * 2.55, 0, 0, 0, 0, 0, 0)
                    _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, bytesout)
                    emptybuffer()
                    tmrTimeout.Interval = 4000
                    ' Uses the same wait as the startup command: loop with DoEvents until RespCode
                    ' echoes 220 or Timeout ends the wait.
                    Do Until RespCode = 220
                        If Timeout Then
                            Timeout = False
                            ' Each preset button writes its own tag to lblTimeoutSrc, here "35",
                            ' so a timeout can be traced to the button that caused it.
                            lblTimeoutSrc.Text = "35"
                            numtimeout += 1
                            Exit Sub
                        End If
                        Call Application.DoEvents()
                    Loop
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads its value from txtDP2 but drives the same channel 1 controls, lblDew1, trkDew1 and
    ''' swiD1, as the first preset button.
    ''' </summary>
    Private Sub btnFil2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFil2.Click
        If IsNumeric(txtDP2.Text) Then
            If CInt(txtDP2.Text) < 101 Then
                lblDew1.Text = txtDP2.Text + "%"
                trkDew1.Value = txtDP2.Text

                swiD1.Checked = True
                If dew1_state = True Then
                    Dim bytesout As UInt32
                    fillbuffer(220, trkDew1.Value * 2.55, 0, 0, 0, 0, 0, 0)
                    _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, bytesout)
                    emptybuffer()
                    tmrTimeout.Interval = 4000
                    Do Until RespCode = 220
                        If Timeout Then
                            Timeout = False
                            ' "36" marks a timeout from this preset.
                            lblTimeoutSrc.Text = "36"
                            numtimeout += 1
                            Exit Sub
                        End If
                        Call Application.DoEvents()
                    Loop
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Third preset, read from txtDP3 and applied to channel 1 with command 220.
    ''' </summary>
    Private Sub btnFil3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFil3.Click
        If IsNumeric(txtDP3.Text) Then
            If CInt(txtDP3.Text) < 101 Then
                lblDew1.Text = txtDP3.Text + "%"
                trkDew1.Value = txtDP3.Text

                swiD1.Checked = True
                If dew1_state = True Then
                    Dim bytesout As UInt32
                    fillbuffer(220, trkDew1.Value * 2.55, 0, 0, 0, 0, 0, 0)
                    _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, bytesout)
                    emptybuffer()
                    tmrTimeout.Interval = 4000
                    Do Until RespCode = 220
                        If Timeout Then
                            Timeout = False
                            lblTimeoutSrc.Text = "37"
                            numtimeout += 1
                            Exit Sub
                        End If
                        Call Application.DoEvents()
                    Loop
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fourth preset, read from txtDP4, following the same flow.
    ''' </summary>
    Private Sub btnFil4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFil4.Click
        If IsNumeric(txtDP4.Text) Then
            If CInt(txtDP4.Text) < 101 Then
                lblDew1.Text = txtDP4.Text + "%"
                trkDew1.Value = txtDP4.Text

                swiD1.Checked = True
                If dew1_state = True Then
                    Dim bytesout As UInt32
                    fillbuffer(220, trkDew1.Value * 2.55, 0, 0, 0, 0, 0, 0)
                    _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, bytesout)
                    emptybuffer()
                    tmrTimeout.Interval = 4000
                    Do Until RespCode = 220
                        If Timeout Then
                            Timeout = False
                            lblTimeoutSrc.Text = "38"
                            numtimeout += 1
                            Exit Sub
                        End If
                        Call Application.DoEvents()
                    Loop
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fifth preset, read from txtDP5, with timeout tag "39".
    ''' </summary>
    Private Sub btnFil5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFil5.Click
        If IsNumeric(txtDP5.Text) Then
            If CInt(txtDP5.Text) < 101 Then
                lblDew1.Text = txtDP5.Text + "%"
                trkDew1.Value = txtDP5.Text

                swiD1.Checked = True
                If dew1_state = True Then
                    Dim bytesout As UInt32
                    fillbuffer(220, trkDew1.Value * 2.55, 0, 0, 0, 0, 0, 0)
                    _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, bytesout)
                    emptybuffer()
                    tmrTimeout.Interval = 4000
                    Do Until RespCode = 220
                        If Timeout Then
                            Timeout = False
                            lblTimeoutSrc.Text = "39"
                            numtimeout += 1
                            Exit Sub
                        End If
                        Call Application.DoEvents()
                    Loop
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sixth preset, read from txtDP6, with timeout tag "40".
    ''' </summary>
    Private Sub btnFil6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFil6.Click

        If IsNumeric(txtDP6.Text) Then
            If CInt(txtDP6.Text) < 101 Then
                lblDew1.Text = txtDP6.Text + "%"
                trkDew1.Value = txtDP6.Text

                swiD1.Checked = True
                If dew1_state = True Then
                    Dim bytesout As UInt32
                    fillbuffer(220, trkDew1.Value * 2.55, 0, 0, 0, 0, 0, 0)
                    _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, bytesout)
                    emptybuffer()
                    tmrTimeout.Interval = 4000
                    Do Until RespCode = 220
                        If Timeout Then
                            Timeout = False
                            lblTimeoutSrc.Text = "40"
                            numtimeout += 1
                            Exit Sub
                        End If
                        Call Application.DoEvents()
                    Loop
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Seventh preset, read from txtDP7, with timeout tag "41".
    ''' </summary>
    Private Sub btnFil7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFil7.Click

        If IsNumeric(txtDP7.Text) Then
            If CInt(txtDP7.Text) < 101 Then
                lblDew1.Text = txtDP7.Text + "%"
                trkDew1.Value = txtDP7.Text

                swiD1.Checked = True
                If dew1_state = True Then
                    Dim bytesout As UInt32
                    fillbuffer(220, trkDew1.Value * 2.55, 0, 0, 0, 0, 0, 0)
                    _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, bytesout)
                    emptybuffer()
                    tmrTimeout.Interval = 4000
                    Do Until RespCode = 220
                        If Timeout Then
                            Timeout = False
                            lblTimeoutSrc.Text = "41"
                            numtimeout += 1
                            Exit Sub
                        End If
                        Call Application.DoEvents()
                    Loop
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles countdown 1: when idle it loads the total minutes and starts, and when running it
    ''' cancels. The tick handler does the counting.
    ''' </summary>
    Private Sub btn_Timer1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Timer1.Click
        If timer1_state = False Then
            ' Hours and minutes become one minute count: 1 h 30 min gives 60 + 30 = 90.
            timer1_per = hh1 * 60 + mm1
            ' A nonzero count tests True. With 0 h 00 min nothing starts and the button keeps its
            ' text.
            If timer1_per Then
                ' set timer 1 state
                timer1_state = True
                'Led indicators
                btn_Timer1.Text = "Stop Timer"
                ' swiP1 stays on for the duration of the countdown, and orange marks a running
                ' timer.
                swiP1.Checked = True
                ledP1.FillColor = Color.Orange
            End If
        Else
            'reset timer 1
            timer1_per = 0
            'set timer 1 state
            timer1_state = False
            'Led indicators
            btn_Timer1.Text = "Start Timer"
            ' Cancelling clears the count, turns swiP1 off and shows green, the idle colour,
            ' unlike the red shown when a countdown runs out.
            If swiP1.Checked = True Then swiP1.Checked = False
            ledP1.FillColor = Color.Green
        End If
    End Sub
    Private Sub btn_timer2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_timer2.Click
        ' Timer 2 uses the same start/cancel toggle, built from hh2 and mm2.
        If timer2_state = False Then
            'calculate minute for countdown timer 2
            timer2_per = hh2 * 60 + mm2
            If timer2_per Then
                ' set timer 2 state
                timer2_state = True
                'Led indicators
                btn_timer2.Text = "Stop Timer"
                swiP2.Checked = True
                ledp2.FillColor = Color.Orange
            End If
        Else
            'reset timer 
            timer2_per = 0
            'set timer state
            timer2_state = False
            'Led indicators
            btn_timer2.Text = "Start Timer"
            If swiP2.Checked = True Then swiP2.Checked = False
            ledp2.FillColor = Color.Green
        End If
    End Sub
    ''' <summary>
    ''' Timer 3 uses the same toggle, built from hh3 and mm3.
    ''' </summary>
    Private Sub btn_timer3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_timer3.Click
        If timer3_state = False Then
            'calculate minute for countdown timer 3
            timer3_per = hh3 * 60 + mm3
            If timer3_per Then
                ' set timer 3 state
                timer3_state = True
                'Led indicators
                btn_timer3.Text = "Stop Timer"
                swiP3.Checked = True
                ledp3.FillColor = Color.Orange
            End If
        Else
            'reset timer 
            timer3_per = 0
            'set timer state
            timer3_state = False
            'Led indicators
            btn_timer3.Text = "Start Timer"
            If swiP3.Checked = True Then swiP3.Checked = False
            ledp3.FillColor = Color.Green
        End If
    End Sub

    ''' <summary>
    ''' Timer 4 uses the same toggle, built from hh4 and mm4.
    ''' </summary>
    Private Sub btn_timer4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_timer4.Click
        If timer4_state = False Then
            'calculate minute for countdown timer 4
            timer4_per = hh4 * 60 + mm4
            If timer4_per Then
                ' set timer 4 state
                timer4_state = True
                'Led indicators
                btn_timer4.Text = "Stop Timer"
                swiP4.Checked = True
                ledp4.FillColor = Color.Orange
            End If
        Else
            'reset timer 
            timer4_per = 0
            'set timer state
            timer4_state = False
            'Led indicators
            btn_timer4.Text = "Start Timer"
            If swiP4.Checked = True Then swiP4.Checked = False
            ledp4.FillColor = Color.Green
        End If
    End Sub

    ''' <summary>
    ''' Each tick moves every running countdown down by one minute of the hh:mm readout. The count,
    ''' hh and mm are rewritten here, so the labels always show the time remaining.
    ''' </summary>
    Private Sub tmr_min_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_min.Tick
        'Timer Program
        If timer1_state Then
            'Control countdown timer1
            timer1_per -= 1
            ' Reaching 0 ends the countdown. swiP1 switches off, the LED turns red to show expiry,
            ' and hh1 and mm1 reset to 0, so the next start needs new values.
            If timer1_per = 0 Then
                'stop timer indicator 1 in off state
                swiP1.Checked = False
                ledP1.FillColor = Color.Red
                timer1_state = False
                'Led indicators
                btn_Timer1.Text = "Start Timer"
                lblhh1.Text = "00"
                lblmm1.Text = "00"
                hh1 = 0 : mm1 = 0
                ' DoEvents lets the form repaint the expired state before the other timers are
                ' handled.
                Call Application.DoEvents()
            Else
                ' The remaining count is split back into hours and minutes: 89 gives Floor(89/60)
                ' = 1 hour and 89 - 60 = 29 minutes, shown as 01:29.
                hh1 = Math.Floor(timer1_per / 60)
                mm1 = timer1_per - (hh1 * 60)
                lblhh1.Text = Format(hh1, "00")
                lblmm1.Text = Format(mm1, "00")
                'Led imdicators
                ledP1.FillColor = Color.Orange
            End If
        End If

        ' Timer 2 follows the same decrement, expiry and redisplay steps. Each timer is checked on
        ' its own, so several can run at once.
        If timer2_state Then
            'control countdown timer 2
            timer2_per -= 1
            If timer2_per = 0 Then
                'stop timer indicator 2 in off state
                swiP2.Checked = False
                ledp2.FillColor = Color.Red
                timer2_state = False
                'Led indicators
                btn_timer2.Text = "Start Timer"
                lblhh2.Text = "00"
                lblmm2.Text = "00"
                hh2 = 0 : mm2 = 0
                Call Application.DoEvents()
            Else
                hh2 = Math.Floor(timer2_per / 60)
                mm2 = timer2_per - (hh2 * 60)
                lblhh2.Text = Format(hh2, "00")
                lblmm2.Text = Format(mm2, "00")
                'Led indicators
                ledp2.FillColor = Color.Orange
            End If
        End If

        ' Timer 3 follows the same decrement, expiry and redisplay steps.
        If timer3_state Then
            'control countdown timer-3 
            timer3_per -= 1
            If timer3_per = 0 Then
                'stop timer indicator 3 in off state
                swiP3.Checked = False
                ledp3.FillColor = Color.Red
                timer3_state = False
                'Led indicator
                btn_timer3.Text = "Start Timer"
                lblhh3.Text = "00"
                lblmm3.Text = "00"
                hh3 = 0 : mm3 = 0
                Call Application.DoEvents()
            Else
                hh3 = Math.Floor(timer3_per / 60)
                mm3 = timer3_per - (hh3 * 60)
                lblhh3.Text = Format(hh3, "00")
                lblmm3.Text = Format(mm3, "00")
                'Led indicator
                ledp3.FillColor = Color.Orange
            End If
        End If

        ' Timer 4 follows the same decrement, expiry and redisplay steps.
        If timer4_state Then
            'control countdown timer-4 
            timer4_per -= 1
            If timer4_per = 0 Then
                'stop timer indicator 4 in off state
                swiP4.Checked = False
                ledp4.FillColor = Color.Red
                timer4_state = False
                'Led indicator
                btn_timer4.Text = "Start Timer"
                lblhh4.Text = "00"
                lblmm4.Text = "00"
                hh4 = 0 : mm4 = 0

                Call Application.DoEvents()
            Else
                hh4 = Math.Floor(timer4_per / 60)
                mm4 = timer4_per - (hh4 * 60)
                lblhh4.Text = Format(hh4, "00")
                lblmm4.Text = Format(mm4, "00")
                'Led indicator
                ledp4.FillColor = Color.Orange
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the checkbox into lim1_state, the flag that other code reads instead of the control.
    ''' </summary>
    Private Sub chkLim1_CheckedChanged(ByVal sender As System.Object) Handles chkLim1.CheckedChanged
        If chkLim1.Checked = True Then
            lim1_state = True
        Else
            lim1_state = False
        End If
    End Sub
    ''' <summary>
    ''' Copies the checkbox into lim2_state.
    ''' </summary>
    Private Sub chkLim2_CheckedChanged(ByVal sender As System.Object) Handles chkLim2.CheckedChanged
        If chkLim2.Checked = True Then
            lim2_state = True
        Else
            lim2_state = False
        End If
    End Sub
    ''' <summary>
    ''' Copies the checkbox into lim3_state.
    ''' </summary>
    Private Sub chkLim3_CheckedChanged(ByVal sender As System.Object) Handles chkLim3.CheckedChanged
        If chkLim3.Checked = True Then
            lim3_state = True
        Else
            lim3_state = False
        End If
    End Sub
    ''' <summary>
    ''' Copies the checkbox into lim4_state.
    ''' </summary>
    Private Sub chkLim4_CheckedChanged(ByVal sender As System.Object) Handles chkLim4.CheckedChanged
        If chkLim4.Checked = True Then
            lim4_state = True
        Else
            lim4_state = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the current My.Settings values to the user settings store so they persist to the next
    ''' run.
    ''' </summary>
    Private Sub btnMySet_Click(sender As Object, e As EventArgs) Handles btnMySet.Click
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Each click creates and shows a new modeless temp_comp window, and earlier windows stay open.
    ''' </summary>
    Private Sub btnTrain_Click(sender As Object, e As EventArgs) Handles btnTrain.Click
        Dim frm As New temp_comp
        frm.Show()
    End Sub

    ''' <summary>
    ''' Closes the application once timerrunning has become False.
    ''' </summary>
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click

        ' The button text reads "Wait" while the loop below runs.
        btnExit.Text = "Wait"

        ' DoEvents keeps the form responsive and lets the code that clears timerrunning run. If
        ' that flag is never cleared, this loop never ends.
        Do While timerrunning = True
            Application.DoEvents()
        Loop

        ' tmrTempHum is stopped so it raises no further ticks. End then stops the program
        ' abruptly, without the usual form closing events.
        tmrTempHum.Stop()
        End
    End Sub
End Class
