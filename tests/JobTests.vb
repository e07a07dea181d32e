Imports System.IO

''' <summary>One test for each of the program's jobs, through the program's own forms and classes.</summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' Shared by the tests that open the settings menu. Raise looks up an On... method by the
    ''' argument's runtime type, so this KeyEventArgs selects OnKeyDown(KeyEventArgs).
    ''' </summary>
    Private ReadOnly F1 As New KeyEventArgs(Keys.F1)

    ''' <summary>
    ''' xUnit creates a new instance for each test and disposes it afterwards. CloseWindows then
    ''' disposes the forms, closes the port and deletes loader.tmp, so the next test starts with no
    ''' saved labels unless it calls Save itself.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseWindows()
    End Sub

    <Fact>
    Public Sub Start_ShowsSavedLabelsAndShakesHandsWithTheSign()
        Using sign As New Sign("01020304")
            Save("01020304", Label("DIESEL", "1.459", "01"))
            Dim messages As List(Of String) = Nothing
            Dim main As frmMain = Start(messages)
            Assert.Empty(messages)
            Dim shown As GroupBox = Labels(main).Single()
            Assert.Equal("DIESEL", shown.Controls(5).Text)
            ' NumericUpDown.Value is a Decimal, so the expected price is written as the Decimal
            ' literal 1.459D.
            Assert.Equal(1.459D, CType(shown.Controls(4), NumericUpDown).Value)
            Assert.Equal(Color.Yellow, shown.Controls(4).ForeColor)
            sign.WaitFor("handshake with password ""01020304"": accepted")
            Assert.True(main.device.Connected)
        End Using
    End Sub

    <Fact>
    Public Sub F1_SwitchesBetweenPricesAndSettingsMenu()
        Save("", Label("DIESEL", "1.459", "01"))
        Dim main As frmMain = Start()
        Dim shown As GroupBox = Labels(main).Single()
        ' F1 is raised on a button rather than on the form. The asserts that follow describe the
        ' settings menu: black panel, date button shown, update picture hidden, and each label's
        ' Controls(3) shown.
        Raise(main.btnExit, "OnKeyDown", F1)
        Assert.Equal(Color.Black, main.PanelLabels.BackColor)
        Assert.True(main.btnUpdateDateTime.Visible)
        Assert.False(main.PictureBoxUpdate.Visible)
        Assert.True(shown.Controls(3).Visible)
        ' A second F1, raised on another control, is expected to switch back to the prices view
        ' with every one of those states reversed.
        Raise(main.ButtonAdd, "OnKeyDown", F1)
        Assert.Equal(Color.DimGray, main.PanelLabels.BackColor)
        Assert.False(main.btnUpdateDateTime.Visible)
        Assert.True(main.PictureBoxUpdate.Visible)
        Assert.False(shown.Controls(3).Visible)
    End Sub

    <Fact>
    Public Sub AddPriceLabel_WithATabForEachDisplay()
        Dim main As frmMain = Start()
        Raise(main.btnExit, "OnKeyDown", F1)
        ' The dialog that ButtonAdd opens is modal. Run's timer keeps ticking inside the dialog's
        ' own message loop, so the answer below fills the dialog in and closes it.
        Run(Sub() main.ButtonAdd.PerformClick(),
            Sub(f)
                Dim dialog As frmDeviceConfiguration = CType(f, frmDeviceConfiguration)
                dialog.TextBoxDescription.Text = "UNLEADED 95"
                ' Adds two tabs and then removes one, which leaves two tabs. The asserts below
                ' expect their addresses to be "01" and "0C".
                dialog.btnNewPriceLabel.PerformClick()
                dialog.btnNewPriceLabel.PerformClick()
                dialog.btnDeletePriceLabel.PerformClick()
                ' The second tab's address and password parts, from the first control of its page.
                Dim settings As Control.ControlCollection = dialog.TabControl1.TabPages(1).Controls(0).Controls
                ' The address is expected as two hex digits, so 12 gives "0C".
                CType(settings(6), NumericUpDown).Value = 12
                ' The password parts from settings(3) down to settings(0) are expected in that
                ' order as two hex digits each: 1, 2, 3 and 255 give "010203FF".
                CType(settings(3), NumericUpDown).Value = 1
                CType(settings(2), NumericUpDown).Value = 2
                CType(settings(1), NumericUpDown).Value = 3
                CType(settings(0), NumericUpDown).Value = 255
                ' A field that the user leaves empty keeps its number.
                settings(6).Controls.OfType(Of TextBox)().Single().Text = ""
                dialog.btnClose.PerformClick()
            End Sub)
        Assert.Equal("UNLEADED 95", Labels(main).Single().Controls(5).Text)
        Dim added As frmDeviceConfiguration = frmMain.myDevices(0)
        ' dev_communicationDevices has empty slots, so only the filled ones are compared.
        Assert.Equal({"01", "0C"}, added.dev_communicationDevices.Where(Function(d) d IsNot Nothing).Select(Function(d) d.gasAddress))
        Assert.Equal("010203FF", added.dev_communicationDevices(1).Password)
        ' Opened with a stored label, the dialog shows its description and keeps it.
        Using stored As New frmDeviceConfiguration(Point.Empty, New clsDevice(255) {}, "DIESEL", False, False, "1.459", Point.Empty)
            stored.Show()
            stored.btnClose.PerformClick()
            Assert.Equal("DIESEL", stored.dev_description)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveTab_WhenNoneIsLeft_SaysSo()
        ' A fresh dialog. The first delete removes a tab without any message. The second finds
        ' none left and shows the Greek message box that Run captures.
        Using dialog As New frmDeviceConfiguration
            dialog.Show()
            Assert.Empty(Run(Sub() dialog.btnDeletePriceLabel.PerformClick()))
            Assert.Equal({"Δεν υπάρχουν άλλες καρτέλες για αφαίρεση"}, Run(Sub() dialog.btnDeletePriceLabel.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteLabel_RemovesItFromTheList()
        Save("", Label("DIESEL", "1.459", "01"), Label("SUPER", "1.659", "02"))
        Dim main As frmMain = Start()
        Raise(main.btnExit, "OnKeyDown", F1)
        ' Controls(3) of the first label is its delete control; clicking it is expected to drop
        ' DIESEL both from the panel and from myDevices.
        Raise(Labels(main)(0).Controls(3), "OnClick", EventArgs.Empty)
        Assert.Equal("SUPER", Labels(main).Single().Controls(5).Text)
        Assert.Equal("SUPER", frmMain.myDevices.Cast(Of frmDeviceConfiguration).Single().dev_description)
    End Sub

    <Fact>
    Public Sub ChangePriceOrBlankIt_MarksTheLabelAsNotSent()
        Save("", Label("DIESEL", "1.459", "01"))
        Dim main As frmMain = Start()
        Dim price As NumericUpDown = Labels(main).Single().Controls(4)
        ' An unsent price is expected in white on red. The stored price is compared with
        ' CStr(1.5D), so it follows the current culture's decimal separator.
        price.Value = 1.5D
        Assert.Equal(Color.White, price.ForeColor)
        Assert.Equal(Color.Red, price.BackColor)
        Assert.Equal(CStr(1.5D), frmMain.myDevices(0).dev_GasPrice)
        ' Controls(0) is the blank check box; checking it is expected to disable the price.
        CType(Labels(main).Single().Controls(0), CheckBox).Checked = True
        Assert.True(frmMain.myDevices(0).dev_Blank)
        Assert.False(price.Enabled)
    End Sub

    <Fact>
    Public Sub SendChangedPrices_TheSignShowsThem()
        Using sign As New Sign()
            ' DIESEL has two displays, at addresses 01 and 02, and SUPER has one, at 03. Only
            ' DIESEL's price changes, so only fields 01 and 02 should be sent.
            Save("", Label("DIESEL", "1.459", "01", "02"), Label("SUPER", "1.659", "03"))
            Dim main As frmMain = Start()
            Dim price As NumericUpDown = Labels(main)(0).Controls(4)
            price.Value = 1.234D
            Raise(main.PictureBoxUpdate, "OnClick", EventArgs.Empty)
            sign.WaitFor("field 01 shows ""1.234"" steady")
            sign.WaitFor("field 02 shows ""1.234"" steady")
            Assert.DoesNotContain(sign.Output, Function(l) l.Contains("field 03"))
            ' Once the price has been sent it is expected back in yellow on black.
            Assert.Equal(Color.Yellow, price.ForeColor)
            Assert.Equal(Color.Black, price.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub SetDateAndTime_TheSignClockFollowsThisComputer()
        Using sign As New Sign()
            ' A loader with no labels, since only the clock is under test.
            Save("")
            Dim main As frmMain = Start()
            Raise(main.btnExit, "OnKeyDown", F1)
            Assert.Empty(Run(Sub() main.btnUpdateDateTime.PerformClick()))
            sign.WaitFor("clock date " & Now.ToString("dd/MM/yyyy") & ", day of week " & CInt(Now.DayOfWeek))
            ' Only the hour is matched, since minutes and seconds move on between sending and
            ' checking.
            sign.WaitFor("clock time " & Now.ToString("HH:"))
            sign.WaitFor("clock daylight saving " & If(frmMain.DaylightSavingTime, "1", "0"))
        End Using
    End Sub

    <Fact>
    Public Sub CommunicationSettings_KeepPortAndPassword()
        ' The hex password "0A0B0C0D" is expected to show as the parts 10, 11, 12 and 13. Save
        ' always sets the port to "1".
        Save("0A0B0C0D", Label("DIESEL", "1.459", "01"))
        Dim main As frmMain = Start()
        Raise(main.btnExit, "OnKeyDown", F1)
        ' The settings window is expected to open without being modal, which is why it can be read
        ' here without Run, while the main window is disabled.
        main.btnCommSettings.PerformClick()
        Dim settings As frmDeviceSettings = GasPriceManager.My.MyProject.Forms.frmDeviceSettings
        Assert.True(settings.Visible)
        Assert.False(main.Enabled)
        Assert.Equal({1D, 10D, 11D, 12D, 13D}, {settings.NumericUpDownCommunicationPort.Value, settings.NumericUpDownPasswordPart1.Value, settings.NumericUpDownPasswordPart2.Value, settings.NumericUpDownPasswordPart3.Value, settings.NumericUpDownPasswordPart4.Value})
        settings.NumericUpDownCommunicationPort.Value = 3
        ' Part 3 set to 100 becomes "64" in hex, so the saved password should read "0A0B640D".
        settings.NumericUpDownPasswordPart3.Value = 100
        settings.btnOK.PerformClick()
        Assert.Equal("3", main.device.PortNumber)
        Assert.Equal("0A0B640D", main.device.Password)
        Assert.True(main.Enabled)
        Assert.False(settings.Visible)
    End Sub

    <Fact>
    Public Sub ForgottenPassword_ShowsTheSignsSerialKey()
        Using sign As New Sign(key:="AB12-CD34")
            Save("")
            Dim main As frmMain = Start()
            Raise(main.btnExit, "OnKeyDown", F1)
            Dim message As String = Run(Sub() main.btnForgotPass.PerformClick()).Single()
            Assert.Contains("Serial Key: - AB12-CD34 -", message)
        End Using
    End Sub

    <Fact>
    Public Sub ChangeLogo_IsKeptForTheNextStart()
        Dim picture As String = Path.Combine(Path.GetTempPath(), "logo.png")
        ' A 7 × 5 bitmap, so its size identifies it when it comes back as the logo.
        Using logo As New Bitmap(7, 5)
            logo.Save(picture)
        End Using
        Try
            Dim main As frmMain = Start()
            ' The double-click is expected to open a modal dialog. The answer types the path into
            ' its focused control and presses its accept button.
            Run(Sub() Raise(main.PictureBoxCompanyLogo, "OnDoubleClick", EventArgs.Empty),
                Sub(f)
                    f.ActiveControl.Text = picture
                    f.AcceptButton.PerformClick()
                End Sub)
            Assert.Equal(New Size(7, 5), main.PictureBoxCompanyLogo.BackgroundImage.Size)
            CloseWindows()
            ' Reloading the settings from disk shows that the logo path was saved and does not
            ' only live in memory.
            GasPriceManager.My.MySettings.Default.Reload()
            Assert.Equal(New Size(7, 5), Start().PictureBoxCompanyLogo.BackgroundImage.Size)
            ' With the picture gone, the program says so and still loads the saved labels.
            CloseWindows()
            File.Delete(picture)
            ' CloseWindows deleted loader.tmp, so the labels are saved again before the restart.
            Save("", Label("DIESEL", "1.459", "01"))
            Dim messages As List(Of String) = Nothing
            Assert.Equal("DIESEL", Labels(Start(messages)).Single().Controls(5).Text)
            Assert.Contains("Το λογότυπο της εταιρίας δεν υπάρχει", messages(0))
        Finally
            ' Runs even if an assert fails, so that later tests start with no logo path.
            GasPriceManager.My.MySettings.Default.BitmapPath = ""
            GasPriceManager.My.MySettings.Default.Save()
        End Try
    End Sub

    <Fact>
    Public Sub ExitAndReload_KeepsLabelsPortAndPassword()
        Using sign As New Sign("01020304")
            Save("01020304", Label("DIESEL", "1.459", "01"))
            ' Runs the window in a message loop of its own, as My.Application does, which Application.Exit ends.
            Dim exiting As New Threading.Thread(Sub()
                                                    ' myDevices is shared, so it is cleared here just as
                                                    ' Start clears it.
                                                    frmMain.myDevices.Clear()
                                                    Dim main As frmMain = GasPriceManager.My.MyProject.Forms.frmMain
                                                    ' The edits and the exit run only once the window
                                                    ' has been shown, after it has loaded the saved
                                                    ' labels.
                                                    AddHandler main.Shown, Sub()
                                                                               CType(Labels(main).Single().Controls(4), NumericUpDown).Value = 1.5D
                                                                               CType(Labels(main).Single().Controls(0), CheckBox).Checked = True
                                                                               main.btnExit.PerformClick()
                                                                           End Sub
                                                    ' Wrapped in Run, whose timer is created on this
                                                    ' thread, so any message box raised while exiting is
                                                    ' closed there.
                                                    Run(Sub() Application.Run(main))
                                                End Sub)
            exiting.Start()
            exiting.Join()
            sign.WaitFor("connection closed")
            ' No Save comes before this Start, so it loads the loader.tmp that the program wrote
            ' while exiting.
            Dim reloaded As frmMain = Start()
            Dim saved As frmDeviceConfiguration = frmMain.myDevices.Cast(Of frmDeviceConfiguration).Single()
            Assert.Equal("DIESEL", saved.dev_description)
            Assert.Equal(CStr(1.5D), saved.dev_GasPrice)
            Assert.True(saved.dev_Blank)
            Assert.Equal("01", saved.dev_communicationDevices(0).gasAddress)
            Assert.Equal("01020304", reloaded.device.Password)
            Assert.Equal("1", reloaded.device.PortNumber)
            Assert.True(reloaded.device.Connected)
        End Using
    End Sub

    <Fact>
    Public Sub DragTopBar_MovesTheWindow()
        Dim main As frmMain = Start()
        Dim before As Point = main.Location
        ' Setting Cursor.Position moves the real pointer. The 30 by 20 step between the mouse-down
        ' and the mouse-move is the offset expected in the window's location.
        Cursor.Position = New Point(400, 300)
        Raise(main.PanelTop, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Cursor.Position = New Point(430, 320)
        Raise(main.PanelTop, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 0, 0, 0))
        Raise(main.PanelTop, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal(before + New Size(30, 20), main.Location)
    End Sub

    <Fact>
    Public Sub ChangeSignPassword_OnlyTheNewOneOpensIt()
        Using sign As New Sign("01020304")
            Dim device As New clsDevice With {.Password = "01020304"}
            Assert.Empty(Run(Sub() device.setPassword("0A0B0C0D")))
            sign.WaitFor("password saved: ""0A0B0C0D""")
            ' The same device is then expected to open the sign with the new password.
            Assert.Empty(Run(Sub() Assert.True(device.syncTimeDate())))
            sign.WaitFor("handshake with password ""0A0B0C0D"": accepted")
            ' Fresh devices show that the old password is refused and the new one is accepted.
            Assert.False(New clsDevice With {.Password = "01020304"}.connectDevice(True, True))
            Assert.True(New clsDevice With {.Password = "0A0B0C0D"}.connectDevice(True, True))
        End Using
    End Sub

    <Fact>
    Public Sub TestConnection_OverRF()
        ' The test uses the RF path, not the Bluetooth one.
        Dim device As New clsDevice With {.RFCommunication = True, .BTCommunication = False}
        Using sign As New Sign()
            Assert.True(device.testDeviceConnection(True))
            sign.WaitFor("outside a frame: +++")
            sign.WaitFor("outside a frame: ATS2=1")
            sign.WaitFor("connection closed")
        End Using
        ' Leaving the Using block killed socat and deleted COM1, so the same call is now expected
        ' to fail.
        Assert.False(device.testDeviceConnection(True))
    End Sub

    <Fact>
    Public Sub ReadFileFromSign()
        Dim files As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "signfiles")).FullName
        File.WriteAllText(Path.Combine(files, "PRICES.TXT"), "DIESEL 1.459")
        Using sign As New Sign(files:=files)
            Dim device As New clsDevice
            ' Only the port is opened here; the frame check does not depend on the handshake.
            device.justOpenCommunication(True)
            Assert.Equal("DIESEL 1.459WNFFFF" & ControlChars.EOT, device.readFileFromDevice("PRICES.TXT"))
            sign.WaitFor("file PRICES.TXT sent")
        End Using
    End Sub
End Class
