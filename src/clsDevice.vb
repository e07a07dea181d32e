Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Holds the settings of one serial-attached device and the routines that open, log in to, query
''' and close it. The two socket fields are marked NonSerialized, so serializing an instance stores
''' only the settings.
''' </summary>
<Serializable()> Public Class clsDevice
    Public No As Integer = 1
    Public ConnectionType As String = "Comm Port"
    Public DeviceType As String = "All [Z]"
    Public Description As String = "myDevice"
    ''' <summary>
    ''' Set to True only when the login in connectDevice succeeds; set back to False when that login
    ''' fails, and by disconnectDevice and justCloseCommunication.
    ''' </summary>
    Public Connected As Boolean = False
    ''' <summary>
    ''' Sent after "PO" in the login packet built by connectDevice, and replaced by setPassword once
    ''' the new password has been written to the device.
    ''' </summary>
    Public Password As String
    ' Password
    Public Openfor As String
    ' IP
    Public PortNumber As String = "1"
    ' port number to open
    Public DataBits As String = "8"
    ' Data bits
    Public StopBits As String = "1"
    ' Stop bits
    Public Parity As String = "None"
    ' Parity
    Public Timeout As String = "500"
    ' Timeout
    Public SecondaryTimeout As String = "50"
    ' Secondary Timeout
    Public Address As String = "00"
    ' Microcontroller's Address
    Public gasAddress As String = "01"
    'type of new frame...changed from normal to unicode
    Public passProtected As Boolean = False
    Public okFlag As Boolean = False
    Public updateflag As Boolean = False
    Public DeviceChecked As Boolean = False
    Public DisplayType As Integer = 1

    '0=normal
    '1=unicode
    Public CanvasWidth As Integer = 128
    Public CanvasHeight As Integer = 64
    Public NumberOfLines As Integer
    Public CharactersPerLine As Integer
    Public NumberOfMessagesV As Integer = 89
    'Logical Messages visible
    Public NumberOfMessagesC As Integer = 89
    'Logical Messages Complete
    Public NumberOfRunTimeTablesV As Integer = 11
    'Visible Run Time Tables
    Public NumberOfRunTimeTablesC As Integer = 11
    'Complete Run Time Tables
    Public DefaultDevice As Boolean = False
    Public NumberOfGraphics As Integer = 20
    Public NumberOfDynamicFields As Integer = 16
    Public ColorListID As Integer = 0
    <NonSerialized()> Public myClient As New TcpClient
    <NonSerialized()> Public myNetStream As NetworkStream
    ''' <summary>
    ''' Every Select Case True in this class tests BTCommunication before RFCommunication, so if
    ''' both are True the Bluetooth baud rate and the 100 ms delay are used.
    ''' </summary>
    Public RFCommunication As Boolean = False
    Public BTCommunication As Boolean = True

    Private Buffer As Byte()
    Private InBuff(512) As Byte
    Private tks As String


    ''' <summary>
    ''' Only the "Comm Port" type does anything; any other ConnectionType returns False and leaves
    ''' Connected unchanged. The port is opened at the baud rate for the chosen link, then the login
    ''' packet is sent until the reply contains STX "P1" ETX. For example, Address "00" and Password
    ''' "1234" give SOH "Z00" STX "PO1234" EOT.
    ''' </summary>
    Public Function connectDevice(Optional ByVal PortOpening As Boolean = True, Optional ByVal noMessages As Boolean = False) As Boolean
        Dim delay As Integer
        Select Case ConnectionType
            Case "Comm Port"
                Dim myBaudRate As Integer
                ' Select Case True runs the first branch whose flag is True.
                Select Case True
                    Case BTCommunication
                        myBaudRate = BT_BaudRate
                        delay = 100
                    Case RFCommunication
                        myBaudRate = RF_BaudRate
                        delay = 400
                    Case Else
                        myBaudRate = Wired_BaudRate
                        delay = 100
                End Select
                Dim password_Request As String
                Dim password_Answer As String
                Dim rt As Integer
                Try
                    ' Passing PortOpening as False reuses a port the caller has already opened.
                    If PortOpening Then m_CommPort.Open(PortNumber, myBaudRate, DataBits, ClassRs232.DataParity.Parity_None, StopBits, 512, Timeout)
                    Thread.Sleep(100)
                    password_Request = ControlChars.SOH & "Z" & Address & ControlChars.STX & "PO" & Password & ControlChars.EOT
                    ' rt counts down 3, 2, 1, so at most three login requests are sent before the
                    ' wrong-password exception is thrown.
                    rt = 3
                    Do
                        ' A timeout in readFromDevice throws at once and skips the remaining
                        ' attempts.
                        password_Answer = readFromDevice(password_Request)
                        Thread.Sleep(delay)
                        If password_Answer.IndexOf(ControlChars.STX & "P1" & ControlChars.ETX) >= 0 Then
                            'right password
                            Exit Do
                        End If
                        rt = rt - 1
                        If rt = 0 Then Throw New Exception(mdb_WrongPassword)
                    Loop

                Catch ex As Exception
                    ' Any failure, whether a timeout, a wrong password or an open error, closes
                    ' the port even when PortOpening was False. The exception is not rethrown; the
                    ' caller sees only the False result.
                    m_CommPort.Close()
                    If noMessages = False Then MsgBox(ex.Message)
                    Connected = False
                    connectDevice = False
                    Exit Function
                End Try
                Connected = True
                connectDevice = True
            Case Else
        End Select
    End Function

    ''' <summary>
    ''' Sends the logout packet ("PC") up to five times and stops at the first reply containing STX
    ''' "P0" ETX. Running out of attempts is not an error.
    ''' </summary>
    Public Sub disconnectDevice(Optional ByVal Portclosing As Boolean = True)
        Select Case ConnectionType
            Case "Comm Port"
                Dim exitPacket As String
                exitPacket = ControlChars.SOH & "Z" & Address & ControlChars.STX & "PC" & ControlChars.EOT
                Dim rt As Integer
                Dim ExitAns As String
                rt = 5
                Try
                    Do
                        ExitAns = readFromDevice(exitPacket)
                        Thread.Sleep(400)
                        If ExitAns.IndexOf(ControlChars.STX & "P0" & ControlChars.ETX) >= 0 Then
                            Exit Do
                        End If
                        rt = rt - 1
                        If rt = 0 Then
                            Exit Do
                        End If
                    Loop
                Finally
                    ' Because this is a Finally block, the port is closed and Connected cleared
                    ' even when readFromDevice throws a timeout. That exception still propagates
                    ' to the caller.
                    If Portclosing Then m_CommPort.Close()
                    Connected = False
                End Try
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Connected is not changed here. An open failure is caught and only reported, so the caller
    ''' cannot tell whether the port is open.
    ''' </summary>
    Public Sub justOpenCommunication(Optional ByVal noMessages As Boolean = False)
        'opens the connection without pass protocol
        'used for RF devices...

        Select Case ConnectionType
            Case "Comm Port"
                Dim myBaudRate As Integer
                Select Case True
                    Case BTCommunication
                        myBaudRate = BT_BaudRate
                    Case RFCommunication
                        myBaudRate = RF_BaudRate
                    Case Else
                        myBaudRate = Wired_BaudRate
                End Select
                Try
                    m_CommPort.Open(PortNumber, myBaudRate, DataBits, ClassRs232.DataParity.Parity_None, StopBits, 512, Timeout)
                Catch ex As Exception
                    m_CommPort.Close()
                    If noMessages = False Then MsgBox(ex.Message)
                End Try
            Case Else
        End Select
    End Sub

    Public Sub justCloseCommunication()
        'just closes the communication line, which ends any connection
        Select Case ConnectionType
            Case "Comm Port"
                m_CommPort.Close()
                Connected = False
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Waits 400 ms on RF links and 100 ms otherwise, then writes the packet without reading any
    ''' reply. For types other than "Comm Port" only the wait happens.
    ''' </summary>
    Public Sub writeToDevice(ByVal writePacket As String)

        Dim delay As Integer
        Select Case True
            Case BTCommunication
                delay = 100
            Case RFCommunication
                delay = 400
            Case Else
                delay = 100
        End Select

        Thread.Sleep(delay)

        Select Case ConnectionType
            Case "Comm Port"
                m_CommPort.Write(writePacket)
                Thread.Sleep(10)
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Sends a framed request carrying a checksum and collects the reply until EndingFlag has
    ''' appeared and a later EOT arrives. Example: command "RN" with path "A" sums 82+78+65+2+3 =
    ''' 230, which is Hex "E6", padded to "00E6". Any type other than "Comm Port" returns "".
    ''' </summary>
    Public Function readFileFromDevice(ByVal pathAndFilename As String, Optional ByVal command As String = "RN", Optional ByVal EndingFlag As String = "WNFFFF") As String
        Dim delay As Integer
        Select Case True
            Case BTCommunication
                delay = 100
            Case RFCommunication
                delay = 400
            Case Else
                delay = 100
        End Select

        Thread.Sleep(delay)

        Dim response As String = ""
        Dim spliting As Boolean = False
        Dim asciichar As Char
        Dim tmr As Integer
        Dim StartingPacket As String
        Dim myCheckSum As String = calcCheckSum(command & pathAndFilename)
        StartingPacket = ControlChars.SOH & "Z" & Address & ControlChars.STX & command & pathAndFilename & ControlChars.ETX & convHex(myCheckSum, 4) & ControlChars.EOT
        Select Case ConnectionType
            Case "Comm Port"
                m_CommPort.Write(StartingPacket)
                Thread.Sleep(20)
                tmr = Timeout
                Do
                    Try
                        ' Read errors are ignored. An empty or null character in InputStream(0) is
                        ' then treated as "no data yet".
                        m_CommPort.Read(1)
                    Catch ex As Exception
                    End Try
                    asciichar = Chr(m_CommPort.InputStream(0))
                    If asciichar = "" Or asciichar = vbNullChar Then
                        ' With Timeout "500", each empty poll subtracts 100 after a 20 ms sleep:
                        ' 400, 300, 200, 100, 0, then -100 throws on the sixth. Each received
                        ' character resets the counter.
                        tmr = tmr - 100
                        Thread.Sleep(20)
                        If tmr < 0 Then
                            Throw New Exception(mdb_TimeoutError)
                        End If
                    Else
                        ' An EOT seen before EndingFlag is kept as ordinary data, so EOT bytes
                        ' inside file content do not end the read. The final EOT is included in
                        ' the result.
                        If asciichar = ControlChars.EOT And spliting Then
                            response = response & asciichar
                            Exit Do
                        Else
                            response = response & asciichar
                            If response.IndexOf(EndingFlag) > -1 Then
                                spliting = True
                            End If
                            tmr = Timeout
                        End If
                    End If
                Loop
        End Select
        Return response
    End Function

    ''' <summary>
    ''' Writes AskPacket, then gathers characters up to the first EOT, which is not included in the
    ''' result. Other connection types return "".
    ''' </summary>
    Public Function readFromDevice(ByVal AskPacket As String) As String
        Dim delay As Integer
        Select Case True
            Case BTCommunication
                delay = 100
            Case RFCommunication
                delay = 400
            Case Else
                delay = 100
        End Select

        Thread.Sleep(delay)


        Dim response As String = ""
        Dim asciichar As Char
        Dim tmr As Integer

        Select Case ConnectionType
            Case "Comm Port"
                m_CommPort.Write(AskPacket)
                Thread.Sleep(10)

                tmr = Timeout
                Do
                    Try
                        m_CommPort.Read(1)
                    Catch ex As Exception
                    End Try
                    asciichar = Chr(m_CommPort.InputStream(0))
                    If asciichar = "" Or asciichar = vbNullChar Then
                        ' With Timeout "500", each empty poll subtracts 50 after a 50 ms sleep, so
                        ' the eleventh consecutive empty poll (tmr = -50) throws.
                        tmr = tmr - 50
                        Thread.Sleep(50)
                        If tmr < 0 Then
                            Throw New Exception(mdb_TimeoutError)
                        End If
                    Else
                        If asciichar <> ControlChars.EOT Then
                            tmr = Timeout
                            response = response & asciichar
                        Else
                            Exit Do
                        End If
                    End If
                Loop
            Case Else

        End Select
        Return response
    End Function

    ''' <summary>
    ''' Adds the character codes of x plus STX (2) and ETX (3) and returns the total as unpadded
    ''' upper-case hex. An empty x gives "5". After an error message the function ends without a
    ''' Return, so it returns Nothing.
    ''' </summary>
    Public Function calcCheckSum(ByVal x As String) As String

        Try
            ' convert string to byte array
            Dim b(x.Length - 1) As Byte
            For i As Integer = 0 To x.Length - 1
                Try
                    b(i) = Asc(x.Chars(i))
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Next
            ' sum all ASCII bytes
            Dim sum As Integer = 0
            For i As Integer = 0 To x.Length - 1
                sum = sum + b(i)
            Next
            ' include STX (Hex 02) and ETX (Hex 03)
            sum = sum + AscW(ControlChars.STX) + AscW(ControlChars.ETX)

            Return Hex(sum)

        Catch ex As Exception
            MsgBox(ex.Message, , "Error Code:C0023x0")
        End Try

    End Function

    ''' <summary>
    ''' Only left-pads with "0" up to dig characters; longer input is returned unchanged. For
    ''' example, convHex("E6", 4) gives "00E6", and syncTimeDate's hour 9 gives "09".
    ''' </summary>
    Public Function convHex(ByVal val As String, ByVal dig As Integer) As String
        Try
            Do While (val.Length < dig)
                val = "0" & val
            Loop
            Return val
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' For RF links, the radio is first configured over a plain open port and closed again; then a
    ''' full login and logout is done. The result is False only when an exception reaches this
    ''' Catch.
    ''' </summary>
    Public Function testDeviceConnection(Optional ByVal noMessages As Boolean = False) As Boolean
        'just open the device with the first password to see if it exists
        Try
            If RFCommunication Then
                Dim rfAddress As Int16
                justOpenCommunication(noMessages)
                writeToDevice(Chr(43) & Chr(43) & Chr(43))
                Thread.Sleep(100)
                ' Address is parsed as hex, so "0A" (10) gives 1 and "14" (20) gives 2. Values of
                ' 81 ("51") and above match no branch and leave rfAddress at 0.
                If CInt("&H" & Address) < 11 Then
                    rfAddress = 1
                ElseIf CInt("&H" & Address) < 21 Then
                    rfAddress = 2
                ElseIf CInt("&H" & Address) < 31 Then
                    rfAddress = 3
                ElseIf CInt("&H" & Address) < 41 Then
                    rfAddress = 4
                ElseIf CInt("&H" & Address) < 51 Then
                    rfAddress = 5
                ElseIf CInt("&H" & Address) < 61 Then
                    rfAddress = 6
                ElseIf CInt("&H" & Address) < 71 Then
                    rfAddress = 7
                ElseIf CInt("&H" & Address) < 81 Then
                    rfAddress = 8
                End If
                writeToDevice("ATS2=" & rfAddress & vbCrLf)
                Thread.Sleep(100)
                writeToDevice("ATWR" & vbCrLf)
                Thread.Sleep(100)
                writeToDevice("ATCC" & vbCrLf)
                Thread.Sleep(200)
                justCloseCommunication()
            End If
            ' The port was closed just above, so connectDevice must reopen it.
            connectDevice(True, noMessages)
            disconnectDevice()
            testDeviceConnection = True
        Catch ex As Exception
            testDeviceConnection = False
        End Try
    End Function

    ''' <summary>
    ''' Every packet here is addressed to "Z00", not to Address. Each date and time field is
    ''' zero-padded decimal: the date packet is day, month, four-digit year, then the DayOfWeek
    ''' value. The time packet is hour (0–23), minute and second.
    ''' </summary>
    Public Function syncTimeDate() As Boolean
        Dim delay As Integer
        Select Case True
            Case BTCommunication
                delay = 100
            Case RFCommunication
                delay = 400
            Case Else
                delay = 100
        End Select

        Thread.Sleep(delay)

        Dim timeStr As String = ControlChars.SOH & "Z00" & ControlChars.STX & "SDT" & convHex(DateTime.Now.Hour, 2) & convHex(DateTime.Now.Minute, 2) & convHex(DateTime.Now.Second, 2) & ControlChars.EOT
        Dim dateStr As String = ControlChars.SOH & "Z00" & ControlChars.STX & "SDD" & convHex(DateTime.Now.Day, 2) & convHex(DateTime.Now.Month, 2) & convHex(DateTime.Now.Year, 4) & DateTime.Now.DayOfWeek & ControlChars.EOT
        Dim DSTstring As String
        ' "1" or "0" follows frmMain.DaylightSavingTime and is sent after "SDM".
        Dim DSTpack As Char = "1"
        Select Case frmMain.DaylightSavingTime
            Case False
                DSTpack = "0"
            Case True
                DSTpack = "1"
        End Select
        DSTstring = ControlChars.SOH & "Z00" & ControlChars.STX & "SDM" & DSTpack & ControlChars.EOT
        Try
            ' Logs in only if not already Connected. The order of date, time and daylight-saving
            ' packets is kept, each followed by the link delay.
            If Connected = False Then connectDevice(True)
            Application.DoEvents()

            writeToDevice(dateStr)
            Thread.Sleep(delay)
            Application.DoEvents()

            writeToDevice(timeStr)
            Thread.Sleep(delay)
            Application.DoEvents()

            writeToDevice(DSTstring)
            Thread.Sleep(delay)
            Application.DoEvents()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Logs in with the current Password, sends "SK1" plus the new password, then "ES3". It waits
    ''' about three seconds (six 500 ms sleeps, keeping the UI responsive) before closing the port.
    ''' </summary>
    Public Sub setPassword(ByVal newPassword As String)
        Dim delay As Integer
        Select Case True
            Case BTCommunication
                delay = 100
            Case RFCommunication
                delay = 400
            Case Else
                delay = 100
        End Select

        Thread.Sleep(delay)

        Try

            Dim changePassword As String = ControlChars.SOH & "Z" & Address & ControlChars.STX & "SK1" & newPassword & ControlChars.EOT
            Dim saveSettings As String = ControlChars.SOH & "Z" & Address & ControlChars.STX & "ES3" & ControlChars.EOT
            connectDevice()
            writeToDevice(changePassword)
            Thread.Sleep(delay)

            'saving EEPROM....
            writeToDevice(saveSettings)
            ' Reached only if both writes succeeded, so a failure leaves the old password stored.
            ' Any later connectDevice logs in with the new value.
            Password = newPassword
            Thread.Sleep(500)
            Application.DoEvents()
            Thread.Sleep(500)
            Application.DoEvents()
            Thread.Sleep(500)
            Application.DoEvents()
            Thread.Sleep(500)
            Application.DoEvents()
            Thread.Sleep(500)
            Application.DoEvents()
            Thread.Sleep(500)
            Application.DoEvents()
            justCloseCommunication()
        Catch ex As Exception
            justCloseCommunication()
        End Try
    End Sub

End Class
