Public Class frmDeviceSettings
    Private Sub frmDeviceSettings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, not only OK, so the main window always gets unlocked.
        frmMain.Enabled = True
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        frmMain.device.PortNumber = NumericUpDownCommunicationPort.Value.ToString
        ' Each part is zero-padded to at least two digits and joined, so 1,2,3,4 gives 01020304;
        ' parts of 100 or more stay three digits long.
        frmMain.device.Password = convHex(NumericUpDownPasswordPart1.Value, 2) + convHex(NumericUpDownPasswordPart2.Value, 2) + convHex(NumericUpDownPasswordPart3.Value, 2) + convHex(NumericUpDownPasswordPart4.Value, 2)
        Me.Close()
    End Sub

    Function convHex(ByVal val As String, ByVal dig As Integer) As String
        Try
            While (val.Length.ToString < dig)
                val = "0" + val
            End While

            Return val
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error Code:C0018x0")
        End Try
    End Function

    Private Sub frmDeviceSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NumericUpDownCommunicationPort.Value = frmMain.device.PortNumber
    End Sub
End Class
