''' <summary>
''' Four pointer states stored in one byte, from None (0) to Block (3).
''' </summary>
Public Enum MouseState As Byte
    None = 0
    Over = 1
    Down = 2
    Block = 3
End Enum
