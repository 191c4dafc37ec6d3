''' <summary>
''' The error box that Form1.ERRBOX fills and shows.
''' </summary>
Public Class form2

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Close()
    End Sub
End Class
