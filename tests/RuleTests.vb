''' <summary>The rules, branches and error paths that the jobs rest on.</summary>
Public Class RuleTests
    Implements IDisposable

    ''' <summary>
    ''' Clears the windows, the port and loader.tmp after each test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseWindows()
    End Sub

    <Fact>
    Public Sub Start_WithoutLoaderFileOrSign_ShowsTheMessagesAndAnEmptyList()
        IO.File.Delete(Loader)
        Dim messages As List(Of String) = Nothing
        ' No Sign is running here, so no COM1 link exists in the working folder.
        Dim main As frmMain = Start(messages)
        Assert.Equal(3, messages.Count)
        Assert.Contains("loader.tmp", messages(0))
        Assert.Equal("Οι συσκεύες δε μπορούν να φορτωθούν.", messages(1))
        ' This message comes from the exception ClassRs232.Open throws when the port cannot be
        ' opened.
        Assert.Equal("Unable to open COM1", messages(2))
        Assert.Empty(Labels(main))
        Assert.False(main.device.Connected)
    End Sub

    <Fact>
    Public Sub Start_WithWrongPassword_SaysSoAndStaysDisconnected()
        Using sign As New Sign("01020304")
            Save("99999999", Label("DIESEL", "1.459", "01"))
            Dim messages As List(Of String) = Nothing
            Dim main As frmMain = Start(messages)
            Assert.Equal({"Λάθος κωδικός"}, messages)
            Assert.False(main.device.Connected)
            sign.WaitFor("handshake with password ""99999999"": refused")
        End Using
    End Sub

    <Fact>
    Public Sub SetDateAndTime_WithoutSign_SaysItFailed()
        Dim main As frmMain = Start()
        Raise(main.btnExit, "OnKeyDown", New KeyEventArgs(Keys.F1))
        Dim messages As List(Of String) = Run(Sub() main.btnUpdateDateTime.PerformClick())
        Assert.Equal({"Unable to open COM1", "Ο ορισμός απέτυχε. Παρακαλώ προσπαθήστε ξανα."}, messages)
    End Sub

    <Fact>
    Public Sub CheckSum_AddsStxAndEtx_AndIsPaddedToFourHexDigits()
        Dim device As New clsDevice
        ' R (82) + N (78) + A (65) = 225, plus STX (2) and ETX (3), gives 230, which is E6 in hex.
        Assert.Equal("E6", device.calcCheckSum("RNA"))
        Assert.Equal("00E6", device.convHex("E6", 4))
        ' Values longer than four digits are kept, not cut.
        Assert.Equal("12345", device.convHex("12345", 4))
    End Sub

    <Fact>
    Public Sub GasPriceLabel_FlashingAndBlankExcludeEachOther()
        Save("", Label("DIESEL", "1.459", "01"))
        Dim shown As GroupBox = Labels(Start()).Single()
        ' Controls(0) is the blank check box and Controls(1) the flashing one.
        Dim blank As CheckBox = shown.Controls(0), flashing As CheckBox = shown.Controls(1)
        flashing.Checked = True
        Assert.False(blank.Enabled)
        Assert.True(frmMain.myDevices(0).dev_Flashing)
        Assert.Equal(Color.Red, shown.Controls(4).BackColor)
        flashing.Checked = False
        Assert.True(blank.Enabled)
    End Sub

    <Fact>
    Public Sub ReadFromDevice_TimesOutWhenTheSignIsSilent()
        Using sign As New Sign()
            Dim device As New clsDevice With {.Timeout = "200"}
            device.justOpenCommunication(True)
            ' The sign answers no Sf frame.
            Dim silent As Exception = Assert.Throws(Of Exception)(Function() device.readFromDevice(ControlChars.SOH & "Z00" & ControlChars.STX & "Sf01S1.000" & ControlChars.EOT))
            Assert.Equal("Timeout error", silent.Message)
        End Using
    End Sub

    <Fact>
    Public Sub Disconnect_FromASilentSign_StillClosesThePort()
        Using sign As New Sign()
            Dim device As New clsDevice With {.Timeout = "200"}
            Assert.True(device.connectDevice(True, True))
            ' A stopped stand-in answers nothing, like a sign out of reach.
            Process.Start("pkill", "-STOP -f SignStandIn.exe").WaitForExit()
            Try
                Assert.Equal("Timeout error", Assert.ThrowsAny(Of Exception)(Sub() device.disconnectDevice()).Message)
            Finally
                Process.Start("pkill", "-CONT -f SignStandIn.exe").WaitForExit()
            End Try
            Assert.False(device.Connected)
            ' With the port closed, ClassRs232.CheckOpen throws an ApplicationException.
            Assert.ThrowsAny(Of ApplicationException)(Function() m_CommPort.Read(1))
        End Using
    End Sub

    <Fact>
    Public Sub ClassRs232_ReadsMinusOneOnTimeout_AndWritesOnlyWhenOpen()
        Dim port As New ClassRs232
        Assert.Equal("Please initialize and open port before using this method", Assert.ThrowsAny(Of Exception)(Sub() port.Write("PO")).Message)
        ' COM9 does not exist in the working folder, so Open wraps the failure in an
        ' ApplicationException naming the port.
        Assert.Equal("Unable to open COM9", Assert.ThrowsAny(Of Exception)(Sub() port.Open("9", 9600, 8, ClassRs232.DataParity.Parity_None, 1, 512, 200)).Message)
        Using sign As New Sign()
            port.Open("1", 9600, 8, ClassRs232.DataParity.Parity_None, 1, 512, 200)
            ' Nothing has been sent yet, so the read times out. Read has just allocated a new
            ' zeroed buffer, so InputStream(0) is 0.
            Assert.Equal(-1, port.Read(1))
            Assert.Equal(0, port.InputStream(0))
            port.Write(ControlChars.SOH & "Z00" & ControlChars.STX & "PO" & ControlChars.EOT)
            Assert.Equal(1, port.Read(1))
            Assert.Equal(2, port.InputStream(0))
            port.Close()
        End Using
    End Sub
End Class
