''' <summary>
''' Form1 declares m_HID and m_Qualifier of these types and uses neither.
''' </summary>
Public Class HIDclass
    Public Class Qualifier
    End Class
End Class
