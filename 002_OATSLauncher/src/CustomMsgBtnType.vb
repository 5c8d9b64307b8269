''' <summary>
''' Two Integer-backed values; an unassigned variable of this type defaults to CLOSE (0).
''' </summary>
Public Enum CustomMsgBtnType As Integer
    CLOSE = 0
    OK = 1
End Enum
