' Stand-in for the ASCOM profile (ASCOM.Utilities.Profile), which can't be had here, with only the
' members Form1 calls. It is how the program and its focuser and switch drivers talk. Each value
' is a file, <folder>/<DeviceType>/<DriverID>/<Name>.txt, under the folder that the setting
' ASCOM_PROFILE names (when unset, .ascom-profile in the user's home). Every call reads or writes
' the files at once, so the program and a driver see each other's values.
Imports System.IO

Namespace ASCOM.Utilities

    Public Class Profile

        Public Property DeviceType As String = "Telescope"

        Private Function KeyFolder(driverID As String) As String
            Dim root As String = Environment.GetEnvironmentVariable("ASCOM_PROFILE")
            If String.IsNullOrEmpty(root) Then
                root = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".ascom-profile")
            End If
            Return Path.Combine(root, DeviceType, driverID)
        End Function

        ''' <summary>
        ''' A value never written reads back as "".
        ''' </summary>
        Public Function GetValue(driverID As String, name As String) As String
            Dim file As String = Path.Combine(KeyFolder(driverID), name & ".txt")
            If Not System.IO.File.Exists(file) Then Return ""
            Return System.IO.File.ReadAllText(file).Trim()
        End Function

        ''' <summary>
        ''' Throws when the value can't be written.
        ''' </summary>
        Public Sub WriteValue(driverID As String, name As String, value As String)
            Directory.CreateDirectory(KeyFolder(driverID))
            System.IO.File.WriteAllText(Path.Combine(KeyFolder(driverID), name & ".txt"), value)
        End Sub

        Public Sub CreateSubKey(driverID As String, subKey As String)
            Directory.CreateDirectory(Path.Combine(KeyFolder(driverID), subKey))
        End Sub
    End Class
End Namespace
