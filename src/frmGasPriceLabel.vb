''' <summary>
''' Holds one gas-price label's controls in GroupBoxTemplate, whose Tag carries the integer index
''' into frmMain.myDevices that every device write and the delete use. Changes to the price,
''' flashing and blank controls are written straight into that device entry, and each change
''' recolours the price box white on red. Key presses on the listed controls go to
''' frmMain.captureF1, and clicks on the group box or Label1 move focus to Label1.
''' </summary>
Public Class frmGasPriceLabel

    ''' <summary>
    ''' Returns the group box itself, so the caller places the live controls that these handlers
    ''' stay attached to.
    ''' </summary>
    Public Function getTemplate() As GroupBox
        Return GroupBoxTemplate
    End Function

    Private Sub NumericUpDownGasPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumericUpDownGasPrice.KeyDown
        frmMain.captureF1(e.KeyCode)
    End Sub
    Private Sub CheckBoxFlashing_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxFlashing.KeyDown
        frmMain.captureF1(e.KeyCode)
    End Sub
    Private Sub CheckBoxBlank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxBlank.KeyDown
        frmMain.captureF1(e.KeyCode)
    End Sub
    Private Sub GroupBoxTemplate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GroupBoxTemplate.KeyDown
        frmMain.captureF1(e.KeyCode)
    End Sub
    Private Sub Label1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Label1.KeyDown
        frmMain.captureF1(e.KeyCode)
    End Sub


    Private Sub PictureBoxDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxDelete.Click
        ' Tag must already hold the device index; the same index is read by every handler that
        ' writes to frmMain.myDevices.
        frmMain.deleteLabel(CInt(GroupBoxTemplate.Tag))
    End Sub

    Private Sub PictureBoxEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxEdit.Click
        MsgBox("Edit")
    End Sub


    Private Sub NumericUpDownGasPrice_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownGasPrice.LostFocus
        ' Repeats the ValueChanged write, so the device entry matches the shown price once focus
        ' leaves the box.
        frmMain.myDevices(CInt(GroupBoxTemplate.Tag)).dev_GasPrice = NumericUpDownGasPrice.Value
    End Sub

    Private Sub NumericUpDownGasPrice_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownGasPrice.ValueChanged
        frmMain.myDevices(CInt(GroupBoxTemplate.Tag)).dev_GasPrice = NumericUpDownGasPrice.Value
        ' White on red marks the price as edited; both check box handlers set the same colours.
        NumericUpDownGasPrice.ForeColor = Color.White
        NumericUpDownGasPrice.BackColor = Color.Red
    End Sub

    Private Sub CheckBoxFlashing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxFlashing.CheckedChanged
        NumericUpDownGasPrice.ForeColor = Color.White
        NumericUpDownGasPrice.BackColor = Color.Red
        ' Flashing and Blank disable each other, so only one can be checked at a time; for
        ' example, checking Blank greys out Flashing and the price box, and unchecking it
        ' re-enables both.
        CheckBoxBlank.Enabled = Not CheckBoxFlashing.Checked
        frmMain.myDevices(CInt(GroupBoxTemplate.Tag)).dev_Flashing = CheckBoxFlashing.Checked

    End Sub

    Private Sub CheckBoxBlank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxBlank.CheckedChanged
        NumericUpDownGasPrice.ForeColor = Color.White
        NumericUpDownGasPrice.BackColor = Color.Red
        CheckBoxFlashing.Enabled = Not CheckBoxBlank.Checked
        NumericUpDownGasPrice.Enabled = Not CheckBoxBlank.Checked
        frmMain.myDevices(CInt(GroupBoxTemplate.Tag)).dev_Blank = CheckBoxBlank.Checked

    End Sub

    Private Sub GroupBoxTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBoxTemplate.Click
        ' Moving focus to Label1 takes it away from the price box, which raises its LostFocus and
        ' stores the price.
        Label1.Focus()
    End Sub


    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Label1.Focus()
    End Sub

    Private Sub Label1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseClick
        Label1.Focus()
    End Sub
End Class
