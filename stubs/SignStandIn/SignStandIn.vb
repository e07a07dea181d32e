' Stand-in for the LED price sign, which is a device and is not rebuilt here. socat runs it with the
' line on its standard input and output (the other end is the pseudo-terminal linked as COM<n>), it
' answers the program's framed protocol and prints every change of its state on standard error.
'   SignStandIn.exe --line COM1 [--password P] [--key K] [--files FOLDER]
Imports System.IO
Imports System.Text

Module SignStandIn
    Private ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)
    Private password As String = ""
    Private newPassword As String = ""
    Private key As String = ""
    Private files As String = "."
    Private ReadOnly fields As New Dictionary(Of String, String)
    Private lineOut As Stream

    Sub Main(ByVal args As String())
        Dim line As String = Nothing
        For i As Integer = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--line" : line = args(i + 1)
                Case "--password" : password = args(i + 1)
                Case "--key" : key = args(i + 1)
                Case "--files" : files = args(i + 1)
            End Select
        Next
        ' Holds the program's end open, so that the line stays up while the program closes and
        ' reopens its port.
        Dim hold As Stream = If(line Is Nothing, Nothing, New FileStream(line, FileMode.Open, FileAccess.Read))
        lineOut = Console.OpenStandardOutput()
        Dim lineIn As Stream = Console.OpenStandardInput()
        Show("ready, password """ & password & """, serial key """ & key & """")

        Dim frame As StringBuilder = Nothing
        Dim loose As New StringBuilder
        Dim chunk(511) As Byte
        Do
            Dim n As Integer = lineIn.Read(chunk, 0, chunk.Length)
            If n <= 0 Then Exit Do
            For Each c As Char In Latin1.GetString(chunk, 0, n)
                If c = ChrW(1) Then
                    frame = New StringBuilder
                ElseIf frame Is Nothing Then
                    If c >= " "c Then loose.Append(c)
                ElseIf c = ChrW(4) Then
                    Answer(frame.ToString())
                    frame = Nothing
                Else
                    frame.Append(c)
                End If
            Next
            If loose.Length > 0 Then
                Show("outside a frame: " & loose.ToString())
                loose.Length = 0
            End If
        Loop
    End Sub

    ''' <summary>Takes one frame, "Z" address STX command [ETX checksum], without SOH and EOT.</summary>
    Private Sub Answer(ByVal frame As String)
        Dim body As String = frame.Substring(frame.IndexOf(ChrW(2)) + 1)
        Dim checksum As String = ""
        If body.Contains(ChrW(3)) Then
            checksum = body.Substring(body.IndexOf(ChrW(3)) + 1)
            body = body.Substring(0, body.IndexOf(ChrW(3)))
        End If
        Select Case True
            Case body.StartsWith("PO")
                Dim right As Boolean = body.Substring(2) = password
                Show("handshake with password """ & body.Substring(2) & """: " & If(right, "accepted", "refused"))
                Reply(ChrW(2) & If(right, "P1", "P0") & ChrW(3) & ChrW(4))
            Case body = "PC"
                Show("connection closed")
                Reply(ChrW(2) & "P0" & ChrW(3) & ChrW(4))
            Case body.StartsWith("Sf") AndAlso body.Length >= 5
                fields(body.Substring(2, 2)) = body.Substring(4)
                Show("field " & body.Substring(2, 2) & " shows """ & body.Substring(5) & """" & If(body(4) = "F"c, " flashing", " steady"))
            Case body.StartsWith("Gf")
                Dim shown As String = Nothing
                If Not fields.TryGetValue(body.Substring(2), shown) Then shown = "S"
                Reply(ChrW(2) & body & shown & ChrW(3) & ChrW(4))
            Case body.StartsWith("SDD")
                Show("clock date " & body.Substring(3, 2) & "/" & body.Substring(5, 2) & "/" & body.Substring(7, 4) & ", day of week " & body.Substring(11))
            Case body.StartsWith("SDT")
                Show("clock time " & body.Substring(3, 2) & ":" & body.Substring(5, 2) & ":" & body.Substring(7, 2))
            Case body.StartsWith("SDM")
                Show("clock daylight saving " & body.Substring(3))
            Case body = "GK1"
                Show("serial key asked, answered """ & key & """")
                Reply(ChrW(2) & "GK1" & key & ChrW(3) & ChrW(4))
            Case body.StartsWith("SK1")
                newPassword = body.Substring(3)
            Case body = "ES3"
                password = newPassword
                Show("password saved: """ & password & """")
            Case body.StartsWith("RN")
                Dim sum As Integer = 2 + 3
                For Each c As Char In body
                    sum += AscW(c)
                Next
                Dim path As String = IO.Path.Combine(files, body.Substring(2))
                If checksum <> Hex(sum).PadLeft(4, "0"c) Then
                    Show("file " & body.Substring(2) & " asked with a wrong checksum " & checksum)
                ElseIf File.Exists(path) Then
                    Show("file " & body.Substring(2) & " sent")
                    Reply(File.ReadAllText(path, Latin1) & "WNFFFF" & ChrW(4))
                End If
            Case Else
                Show("unknown command " & body)
        End Select
    End Sub

    Private Sub Reply(ByVal text As String)
        Dim bytes As Byte() = Latin1.GetBytes(text)
        lineOut.Write(bytes, 0, bytes.Length)
        lineOut.Flush()
    End Sub

    Private Sub Show(ByVal text As String)
        Console.Error.WriteLine("sign: " & text)
        Console.Error.Flush()
    End Sub
End Module
