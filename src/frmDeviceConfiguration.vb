Public Class frmDeviceConfiguration

    Public dev_myLocation As Point
    Public dev_distance As Point

    Public dev_communicationDevices(255) As clsDevice

    Public dev_Flashing As Boolean = False
    Public dev_Blank As Boolean = False
    Public dev_description As String
    Public dev_GasPrice As String = "0,000"

    Public dev_FontType As Short = 1
    Public dev_Line1Text As String = ""
    Public dev_Line2Text As String = ""

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Sub New(ByVal parentLocation As Point, ByVal communicationDevices() As clsDevice, ByVal Description As String, ByVal Flashing As Boolean, ByVal Blank As Boolean, ByVal GasPrice As String, ByVal distance As Point)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        dev_myLocation = parentLocation
        dev_distance = distance
        dev_communicationDevices = communicationDevices
        dev_Flashing = Flashing
        dev_Blank = Blank
        dev_GasPrice = GasPrice
        dev_description = Description

    End Sub

    Sub New(ByVal parentLocation As Point, ByVal communicationDevices() As clsDevice, ByVal Description As String, ByVal FontType As Short, ByVal Line1Text As String, ByVal Line2Text As String, ByVal distance As Point)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        dev_myLocation = parentLocation
        dev_distance = distance
        dev_communicationDevices = communicationDevices
        dev_FontType = FontType
        dev_Line1Text = Line1Text
        dev_Line2Text = Line2Text
        dev_description = Description

    End Sub

    Sub New(ByVal parentLocation As Point, ByVal distance As Point)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        dev_myLocation = parentLocation
        dev_distance = distance

    End Sub

    Private Sub frmDeviceConfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = dev_myLocation + dev_distance
        TextBoxDescription.Text = dev_description
        ' Starts the dialog with one sign tab.
        btnNewPriceLabel_Click(sender, e)
    End Sub

    Private Sub btnNewPriceLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewPriceLabel.Click
        Dim GasControl As New frmTabPage
        ' A new frmTabPage each time gives a fresh page, which moves out of the template into this
        ' TabControl.
        TabControl1.TabPages.Add(GasControl.TabControlTemplate.TabPages(0))

    End Sub

    Private Sub btnDeletePriceLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePriceLabel.Click
        Try
            ' With no tabs SelectedIndex is -1 and RemoveAt throws, which shows the message.
            TabControl1.TabPages.RemoveAt(TabControl1.SelectedIndex)
        Catch ex As Exception
            MsgBox(mdb_NoTabsToRemove, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If TabControl1.TabCount > 0 Then
            dev_description = TextBoxDescription.Text
            Dim j As Integer = 0
            While j <= TabControl1.TabCount - 1
                ' Each index points into the first control of the page built by frmTabPage, so
                ' reordering that template's controls changes which field is read. Each number box's
                ' Value is read, so a field left empty or holding other text keeps its last number.
                Dim pass3 As Short = CType(TabControl1.TabPages(j).Controls(0).Controls(3), NumericUpDown).Value
                Dim pass2 As Short = CType(TabControl1.TabPages(j).Controls(0).Controls(2), NumericUpDown).Value
                Dim pass1 As Short = CType(TabControl1.TabPages(j).Controls(0).Controls(1), NumericUpDown).Value
                Dim pass0 As Short = CType(TabControl1.TabPages(j).Controls(0).Controls(0), NumericUpDown).Value
                Dim PORT As Short = CType(TabControl1.TabPages(j).Controls(0).Controls(8), NumericUpDown).Value
                Dim gasAddr As Short = CType(TabControl1.TabPages(j).Controls(0).Controls(6), NumericUpDown).Value
                Dim BTCheck As CheckBox = TabControl1.TabPages(j).Controls(0).Controls(5)
                Dim dev As New clsDevice
                dev.No = j
                dev.PortNumber = PORT
                dev.gasAddress = convHex(Hex(gasAddr), 2)
                dev.BTCommunication = BTCheck.Checked
                ' Four values joined as two hex digits each, pass3 first: 1,2,3,255 gives
                ' "010203FF". Values over 255 add extra digits.
                dev.Password = convHex(Hex(pass3), 2) + convHex(Hex(pass2), 2) + convHex(Hex(pass1), 2) + convHex(Hex(pass0), 2)
                ' The default array holds 256 slots, so a tab index beyond the passed array's
                ' bound throws.
                dev_communicationDevices(j) = dev
                j = j + 1
            End While
        End If
        Me.Close()
    End Sub

    Function convHex(ByVal val As String, ByVal dig As Integer) As String
        Try
            ' Pads with leading zeros to dig characters and leaves longer strings unchanged.
            While val.Length < dig
                val = "0" + val
            End While
            convHex = val
        Catch ex As Exception
            MsgBox(ex.Message, , "Error Code:C0018x0")
        End Try
    End Function

End Class
