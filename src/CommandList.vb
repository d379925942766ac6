''' <summary>
''' Byte positions that frmMain sends a bare command to: the outputs-enabled byte and the
''' computer-control byte.
''' </summary>
Friend Enum CommandList
    Reset = &HC5
    SendPWMData = &HC7
End Enum
