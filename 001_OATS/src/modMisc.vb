' Maps a typed character to a code: letters come back as the uppercase code, so 'b' (98) gives 66,
' digits, backspace (8) and carriage return (13) pass unchanged, and anything else gives 0.
Option Strict On
Option Explicit On 
Module modMisc
    Public Function AlphaCDigitOnly(ByRef c As Char) As Integer
        Select Case Convert.ToInt32(c)
            Case 65 To 90 'A-Z uppercase
                Return CInt(Convert.ToInt32(c))
            Case 97 To 122 'a-z : A=65, a=97
                Return CInt(Convert.ToInt32(c) - 32)
            Case 48 To 57, 8, 13 '0-9, Back space, Carriage return
                Return CInt(Convert.ToInt32(c))
            Case Else
                Return 0
        End Select
    End Function

End Module
