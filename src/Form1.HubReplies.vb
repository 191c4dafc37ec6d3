Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Protected Sub Dlg_OnDataReceived(ByRef m As System.Windows.Forms.Message)
        Dim Buf(8) As Byte
        Dim BytesRead As UInteger
        Dim Res As Integer

        ' Only a 0 result is handled. Any other result drops the report without changing RespCode
        ' or the counter.
        Res = AHid_Read(_OBS_IN_PIPE, Buf, _repSize2, BytesRead)
        If Res = AHID_OK Then
            ' Buf holds 9 bytes, so _repSize2 must be 9 or less, and BufferIn must be at least
            ' _repSize2 long.
            For i As Integer = 0 To _repSize2 - 1
                BufferIn.SetValue(Buf(i), i)
            Next i
            _inputCount2 += 1

            ' Each reply is identified by its first byte. Acknowledgement-only replies carry no
            ' data, so setting RespCode is their only effect. An unknown code leaves RespCode at
            ' its previous value.
            If BufferIn(0) = &HC7 Then
                'Code to show impossible to open port to the microprocessor
                RespCode = &HC7
            End If

            If BufferIn(0) = 20 Then
                'Get firmware revision
                firmwarerev = BufferIn(1) & "." & BufferIn(2) & "." & BufferIn(3)
                RespCode = 20
            End If

            If BufferIn(0) = 27 Then
                'Save all dews value in the microprocessor EEPROM
                RespCode = 27
            End If

            If BufferIn(0) = 28 Then
                'Get dew values from the microprocessor
                trkDew1.Value = BufferIn(4)
                trkDew2.Value = BufferIn(5)
                trkDew3.Value = BufferIn(6)


                ' These locals hide the dew1..dew3 fields inside this block only. The fields still
                ' receive the dew currents in the 72 and 73 replies.
                Dim dew1 As Byte = BufferIn(1)
                Dim dew2 As Byte = BufferIn(2)
                Dim dew3 As Byte = BufferIn(3)

                ' Any nonzero status byte counts as on.
                If dew1 Then
                    swiD1.Checked = True
                End If
                If dew2 Then
                    swiD2.Checked = True
                End If
                If dew3 Then
                    swiD3.Checked = True
                End If

                lblDew1.Text = Format(trkDew1.Value, "00") & "%"
                lblDew2.Text = Format(trkDew2.Value, "00") & "%"
                lblDew3.Text = Format(trkDew3.Value, "00") & "%"

                RespCode = 28
            End If

            If BufferIn(0) = 30 Then
                'Requested temperature
                If start_temp > 0 Then
                    start_temp -= 1
                End If
                Dim temp As Single
                Dim positive As Boolean
                Dim a_part As Integer
                Dim f_part As Single

                ' The temperature word is low byte first (index 1 low, index 2 high), the opposite
                ' byte order from the position, voltage and current replies.
                temp = BufferIn(1) + BufferIn(2) * 256

                ' Bit 15 set marks a negative two's-complement reading, so the magnitude is 65536
                ' minus the raw value. For example, raw 0xFF5E (65374) gives a magnitude of 162,
                ' which decodes to -10.125.
                If (CLng(temp) And 32768) Then
                    positive = False ' Negative value
                    temp = 65536 - temp
                Else ' Positive value
                    positive = True
                End If

                ' The reading holds whole degrees in the upper bits and sixteenths in the low 4
                ' bits. For example, raw 401 gives 401 >> 4 = 25 and 401 And 15 = 1, so 25 + 1/16
                ' = 25.0625.
                a_part = CLng(temp) >> 4

                f_part = CLng(temp) And &HF
                f_part /= 16.0

                If positive = False Then
                    temp = (a_part + f_part) * -1
                Else
                    temp = a_part + f_part
                End If

                ' This shifts the history one slot toward index 0, dropping the oldest value, so
                ' index 4 always holds the newest reading. temp_array must have at least 5
                ' elements.
                For i As Integer = 0 To 3
                    temp_array(i) = temp_array(i + 1)
                Next

                temp_array(4) = temp

                RespCode = 30
            End If

            If BufferIn(0) = 52 Then
                'Requested DC steps after reusable sequence
                dcpos = BufferIn(1) * 256 + BufferIn(2)
                RespCode = 52
            End If

            If BufferIn(0) = 54 Then
                'Dew channel writing acknowledgement
                RespCode = 54
            End If

            If BufferIn(0) = 55 Then
                'Requested DC steps after increment
                dcpos = BufferIn(1) * 256 + BufferIn(2)
                RespCode = 55
            End If

            If BufferIn(0) = 56 Then
                'Requested DC steps after decrement
                dcpos = BufferIn(1) * 256 + BufferIn(2)
                RespCode = 56
            End If

            If BufferIn(0) = 60 Then
                'Requested actual step position
                steppos = BufferIn(1) * 256 + BufferIn(2)
                RespCode = 60
            End If

            If BufferIn(0) = 61 Then
                'New step target position has been set
                RespCode = 61
            End If

            If BufferIn(0) = 62 Then
                'Responce for step reset
                RespCode = 62
            End If

            If BufferIn(0) = 64 Then
                'Read previous movement configuration
                txtSteps.Text = BufferIn(3)
                ' Speeds above 100 are capped, so the track bar never receives more than 100.
                If BufferIn(4) > 100 Then
                    trkSpeed.Value = 100
                Else
                    trkSpeed.Value = BufferIn(4)
                End If


                RespCode = 64
            End If

            If BufferIn(0) = 66 Then
                'Response for the moving done and new actual step position
                steppos = BufferIn(1) * 256 + BufferIn(2)

                RespCode = 66
            End If

            If BufferIn(0) = 68 Then
                'Response for the outward moving done and new actual step position
                steppos = BufferIn(1) * 256 + BufferIn(2)
                RespCode = 68
            End If

            If BufferIn(0) = 74 Then
                'Receive input voltage value
                volts = CSng((BufferIn(1) * 256 + BufferIn(2)) / 1024 * 18)

                RespCode = 74
            End If

            If BufferIn(0) = 75 Then
                'Firmware general version has been requested
                RespCode = 75
            End If

            If BufferIn(0) = 70 Then
                'Current sensor value received
                If channel = 0 Then

                    ' Currents use the same 1024-count scale with a factor of 13.88889. For
                    ' example, raw 512 gives about 6.94.
                    curr1 = CSng((BufferIn(1) * 256 + BufferIn(2)) / 1024 * 13.88889)

                    RespCode = 70
                Else
                    curr2 = CSng((BufferIn(1) * 256 + BufferIn(2)) / 1024 * 13.88889)

                    RespCode = 70
                End If
            End If

            If BufferIn(0) = 71 Then
                'Current sensor value received
                If channel = 0 Then

                    curr3 = CSng((BufferIn(1) * 256 + BufferIn(2)) / 1024 * 13.88889)

                    RespCode = 71
                Else
                    curr4 = CSng((BufferIn(1) * 256 + BufferIn(2)) / 1024 * 13.88889)

                    RespCode = 71
                End If
            End If

            If BufferIn(0) = 72 Then
                'Current sensor value received
                If channel = 0 Then 'Dew1 and dew2 current sensing

                    dew1 = CSng((BufferIn(1) * 256 + BufferIn(2)) / 1024 * 13.88889)

                    RespCode = 72
                Else
                    dew2 = CSng((BufferIn(1) * 256 + BufferIn(2)) / 1024 * 13.88889)

                    RespCode = 72
                End If
            End If

            If BufferIn(0) = 73 Then
                'Current sensor value received
                If channel = 0 Then
                    dew3 = CSng((BufferIn(1) * 256 + BufferIn(2)) / 1024 * 13.88889)

                    RespCode = 73
                Else
                    usbcurr = CSng((BufferIn(1) * 256 + BufferIn(2)) / 1024 * 13.88889)

                    RespCode = 73
                End If
            End If

            If BufferIn(0) = 101 Then
                'DC Reset position activation responce
                RespCode = 101
            End If

            If BufferIn(0) = 110 Then
                'Deactivation of the HOLD function
                RespCode = 110
            End If

            If BufferIn(0) = 114 Then
                'Activation of the HOLD function
                RespCode = 114
            End If

            If BufferIn(0) = 122 Then
                'Clockwise position jog
                dcpos = BufferIn(1) * 256 + BufferIn(2)
                RespCode = 122
            End If

            If BufferIn(0) = 126 Then
                'Counterclockwise position jog
                dcpos = BufferIn(1) * 256 + BufferIn(2)
                RespCode = 126
            End If

            If BufferIn(0) = 130 Then
                'Set new DC target position acknowledgment
                RespCode = 130
            End If

            If BufferIn(0) = 132 Then
                'Set new DC movement configuration acknowledgment
                trkDCSpeed.Value = BufferIn(1)
                RespCode = 132
            End If

            If BufferIn(0) = 14 Then
                'Get power channels status
                power1_state = BufferIn(1)
                power2_state = BufferIn(2)
                power3_state = BufferIn(3)
                power4_state = BufferIn(4)

                RespCode = 14
            End If

            If BufferIn(0) = 10 Then
                'Reset of the EEPROM values in the microprocessor to factory settings
                RespCode = 10
            End If

            If BufferIn(0) = &HD2 Then
                'Power channel on/off confirmation
                RespCode = &HD2
            End If

            If BufferIn(0) = &HDC Then
                'Power channel on/off confirmation
                RespCode = &HDC
            End If

            If BufferIn(0) = &HE6 Then
                'Power channel on/off confirmation
                RespCode = &HE6
            End If

            If BufferIn(0) = &HF0 Then
                'Power channel on/off confirmation
                RespCode = &HF0
            End If

            If BufferIn(0) = &HFA Then
                'Power channel on/off confirmation
                RespCode = &HFA
            End If

        End If

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        If m.Msg = WM_CREATE Then
            Dlg_OnCreate(m)
        End If
        If m.Msg = WM_DEVICECHANGE Then
            Dlg_OnDeviceChange(m)
        End If
        ' &H465 is above WM_USER (&H400), so it is an application-defined message rather than a
        ' system one.
        If m.Msg = AHID_DATARECEIVED Then
            Dlg_OnDataReceived(m)
        End If

        ' Every message, including the ones handled above, still reaches the base handler, so
        ' default creation and device handling continue.
        MyBase.WndProc(m)

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
