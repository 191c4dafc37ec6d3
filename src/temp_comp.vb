''' <summary>
''' Temperature compensation training: records the temperature and the focuser position that the
''' main window shows at two points and gives the slope in steps per degree, which it also puts
''' on the main window's Settings tab.
''' </summary>
Public Class temp_comp

    Dim firsttemp As Single
    Dim firstpos As Integer

    ''' <summary>
    ''' Reads the main window's temperature (in the unit it shows) and position into the label
    ''' given. False while no temperature has been read yet.
    ''' </summary>
    Private Function ReadPoint(ByRef temp As Single, ByRef pos As Integer, lbl As Label) As Boolean
        If Not IsNumeric(Form1.lblTempRaw.Text) Then
            MsgBox("Wait for the first temperature reading.", MsgBoxStyle.OkOnly, Text)
            Return False
        End If
        temp = CSng(Form1.lblTempRaw.Text)
        pos = CInt(Form1.lblCurrPos.Text)
        lbl.Text = Format(temp, "0.0") & " deg at " & pos
        Return True
    End Function

    Private Sub btnFirst_Click(sender As Object, e As EventArgs) Handles btnFirst.Click
        If ReadPoint(firsttemp, firstpos, lblFirst) Then btnSecond.Enabled = True
    End Sub

    Private Sub btnSecond_Click(sender As Object, e As EventArgs) Handles btnSecond.Click
        Dim temp As Single
        Dim pos As Integer
        If Not ReadPoint(temp, pos, lblSecond) Then Exit Sub
        If temp = firsttemp Then
            MsgBox("Both points are at the same temperature. Record the second point at another temperature.", MsgBoxStyle.OkOnly, Text)
            Exit Sub
        End If
        Dim slope As Single = (pos - firstpos) / (temp - firsttemp)
        lblSlope.Text = "Slope: " & Format(slope, "0.0") & " steps/deg"
        Form1.lblSlope.Text = Format(slope, "0.0")
    End Sub
End Class
