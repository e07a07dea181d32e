''' <summary>
''' The framing characters of the sign's protocol, which Visual Basic's own ControlChars lacks; they
''' are Chr(1) to Chr(4).
''' </summary>
Public Class ControlChars
    Public Const SOH As Char = ChrW(1)
    Public Const STX As Char = ChrW(2)
    Public Const ETX As Char = ChrW(3)
    Public Const EOT As Char = ChrW(4)
End Class
