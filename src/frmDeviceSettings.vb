''' <summary>
''' Edits the shared frmMain.device port and four-byte password. Loading splits the stored hex
''' password into four two-digit parts, and OK rejoins the padded parts and saves both values before
''' closing. frmMain is re-enabled on every close, whether by OK or otherwise.
''' </summary>
Public Class frmDeviceSettings
    Private Sub frmDeviceSettings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Enabled = True
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The port is stored as the decimal text of the spinner value.
        frmMain.device.PortNumber = NumericUpDownCommunicationPort.Value.ToString
        ' Each part is two hex digits and joined, as the add dialog does, so 1,2,3,255 gives 010203FF.
        frmMain.device.Password = convHex(Hex(NumericUpDownPasswordPart1.Value), 2) + convHex(Hex(NumericUpDownPasswordPart2.Value), 2) + convHex(Hex(NumericUpDownPasswordPart3.Value), 2) + convHex(Hex(NumericUpDownPasswordPart4.Value), 2)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Left-pads val with zeros up to dig characters, so "F" with 2 gives "0F". Longer input is
    ''' returned unchanged. After an exception it shows a message and returns Nothing.
    ''' </summary>
    Function convHex(ByVal val As String, ByVal dig As Integer) As String
        Try
            While (val.Length < dig)
                val = "0" + val
            End While

            Return val
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error Code:C0018x0")
        End Try
    End Function

    Private Sub frmDeviceSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The port text converts implicitly to Decimal, and a value outside the spinner's range
        ' throws.
        NumericUpDownCommunicationPort.Value = frmMain.device.PortNumber
        ' The stored password's two-digit hex parts; none stored leaves zeros.
        NumericUpDownPasswordPart1.Value = Val("&H" & Mid(frmMain.device.Password, 1, 2))
        ' Mid past the end returns "", and Val("&H") is 0, so a password shorter than eight
        ' characters leaves its later parts at zero.
        NumericUpDownPasswordPart2.Value = Val("&H" & Mid(frmMain.device.Password, 3, 2))
        NumericUpDownPasswordPart3.Value = Val("&H" & Mid(frmMain.device.Password, 5, 2))
        NumericUpDownPasswordPart4.Value = Val("&H" & Mid(frmMain.device.Password, 7, 2))
    End Sub
End Class
