''' <summary>
''' Four byte-sized mouse interaction states; None is zero, the default value.
''' </summary>
Friend Enum MouseState As Byte
    None
    Over
    Down
    Block
End Enum
