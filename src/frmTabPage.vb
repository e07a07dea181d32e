''' <summary>
''' Keeps a connection and password settings form in two-way sync with private fields, which start
''' as port 40, device address 1, Bluetooth on and four password parts of zero. On Load each field
''' is pushed into its control, so each control's Minimum and Maximum must admit that starting value
''' or setting Value throws ArgumentOutOfRangeException. Each change handler then copies its control
''' back into the matching field, so the fields mirror what the user last entered. Load's own
''' assignments raise those same handlers, which only write the same values back. The Decimal Value
''' is narrowed to Integer or Short on each copy.
''' </summary>
Public Class frmTabPage

    Private tab_commPort As Integer = 40
    Private tab_deviceAddress As Integer = 1
    Private tab_BluetoothConnection As Boolean = True

    Private tab_Password_Part1 As Short = 0
    Private tab_Password_Part2 As Short = 0
    Private tab_Password_Part3 As Short = 0
    Private tab_Password_Part4 As Short = 0

    Private Sub frmTabPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.NumericUpDownCommunicationPort.Value = tab_commPort
        Me.NumericUpDownDeviceAddress.Value = tab_deviceAddress
        Me.CheckBoxBluetooth.Checked = tab_BluetoothConnection

        Me.NumericUpDownPasswordPart1.Value = tab_Password_Part1
        Me.NumericUpDownPasswordPart2.Value = tab_Password_Part2
        Me.NumericUpDownPasswordPart3.Value = tab_Password_Part3
        Me.NumericUpDownPasswordPart4.Value = tab_Password_Part4

    End Sub


    Private Sub NumericUpDownCommunicationPort_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownCommunicationPort.ValueChanged
        tab_commPort = Me.NumericUpDownCommunicationPort.Value
    End Sub

    Private Sub NumericUpDownDeviceAddress_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownDeviceAddress.ValueChanged
        tab_deviceAddress = Me.NumericUpDownDeviceAddress.Value
    End Sub

    Private Sub CheckBoxBluetooth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxBluetooth.CheckedChanged
        tab_BluetoothConnection = Me.CheckBoxBluetooth.Checked
    End Sub


    Private Sub NumericUpDownPasswordPart1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownPasswordPart1.ValueChanged
        tab_Password_Part1 = Me.NumericUpDownPasswordPart1.Value
    End Sub

    Private Sub NumericUpDownPasswordPart2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownPasswordPart2.ValueChanged
        tab_Password_Part2 = Me.NumericUpDownPasswordPart2.Value
    End Sub

    Private Sub NumericUpDownPasswordPart3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownPasswordPart3.ValueChanged
        tab_Password_Part3 = Me.NumericUpDownPasswordPart3.Value
    End Sub

    Private Sub NumericUpDownPasswordPart4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownPasswordPart4.ValueChanged
        tab_Password_Part4 = Me.NumericUpDownPasswordPart4.Value
    End Sub
End Class
