Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Public Class frmMain
#Region " Variables "
    ' Stream used to save and load the data file.
    Dim myFileStream As Stream

    Dim serializer As New BinaryFormatter()
    '  serializer is an object of type BinaryFormatter, and it is the BinaryFormatter (more special) 
    ' that handles the process of Serialization. Serialization, in 
    ' simple terms, is converting from one form suited for storage /
    ' transmission to another form (byte code in this case). Serialization is a term and process widely 
    '  used in communication protocols  

    Dim temp_Device As clsDevice
    ' A varible(object) of clsDevice class
    ' temp_Device is to temporaly keep a clsDevice object
    Public Shared myDevices As New ArrayList
    '  shared because i do ot want mutliple instances of the same array list besides in these case i will not get errors of "cannot find the array list" 


    Const letterOfField As Char = "f"        'Define the letter of the Field

    ' A variable(object) pointing to the specific device manage by the program which is the only one connected with the P.C
    Public device As New clsDevice
    ' myPort : the object port we are using to communicate
    Dim myPort As Array

    '  'Flag for moving the form w/o border.
    Dim moveFlag As Boolean = False
    ' Offset of the mouse inside the form while moving
    Dim startLocationInForm As Point
#End Region


    Private Sub serializeScenario()
        ' Save the data so the program state remains the same disconnected- reconnected
        ' Save the data, declare object called ser_Labels of type clsToSerialize 
        ' and refer to the array size of 256
        Dim ser_Labels As clsToSerialize() = New clsToSerialize(255) {}

        ' Use try catch and put this code in the try block. If there is an 
        ' error inside, the catch block will execute. 
        Try
            ' Enumerate through each item in the ArrayList - myDevices, convert
            ' into clsToSerialize object , and add to the ser_Labels array.
            For i As Integer = 0 To myDevices.Count - 1

                ' Define specific number of ser_Labels index
                ser_Labels(i) = New clsToSerialize()
                ser_Labels(i).ser_dev_myLocation = myDevices(i).dev_myLocation
                ser_Labels(i).ser_dev_distance = myDevices(i).dev_distance
                ser_Labels(i).ser_dev_communicationDevices = myDevices(i).dev_communicationDevices
                ser_Labels(i).ser_dev_Flashing = myDevices(i).dev_Flashing
                ser_Labels(i).ser_dev_Blank = myDevices(i).dev_Blank
                ser_Labels(i).ser_dev_description = myDevices(i).dev_description
                ser_Labels(i).ser_dev_GasPrice = myDevices(i).dev_GasPrice
                ser_Labels(i).ser_dev_FontType = myDevices(i).dev_FontType
                ser_Labels(i).ser_dev_Line1Text = myDevices(i).dev_Line1Text
                ser_Labels(i).ser_dev_Line2Text = myDevices(i).dev_Line2Text


                ser_Labels(i).ser_dev_Password = device.Password
                ser_Labels(i).ser_dev_PortNumber = device.PortNumber


            Next

            ' Serialize and save data
            ' We use the filestream object to create the file.
            myFileStream = File.Create(Application.StartupPath & "\loader.tmp")

            ' we use the myFileStream object which is the created file which have the ser_Labels in it.
            ' And fill it with the content of ser_Labels 
            ' Both the name of the file and the data is needed for serializing.
            serializer.Serialize(myFileStream, ser_Labels)

            myFileStream.Close()

            ' catch any errors with a messagebox.
        Catch objException As Exception

            ' If there is an error, close the file stream.
            If myFileStream IsNot Nothing Then
                myFileStream.Close()
            End If

            ' Pop up a messagebox showing the error.
            MsgBox(objException.Message)
        End Try
    End Sub

    Private Function deserializeScenario() As Boolean
        ' Declare a variable to hold an array of clsToSerialize.
        Dim ser_Labels As clsToSerialize() = New clsToSerialize(255) {}


        ' Use try catch and put this code in the try block. If there is an 
        ' error inside, the catch block will execute. If there is no error
        ' inside, the catch block will be skipped over.
        Try

            'Open the file, passing the filename.
            myFileStream = File.OpenRead((Application.StartupPath & "\loader.tmp"))

            ' Deserialize the array from the file into the array.
            ' He object serializer calls the desirialize function and as parameter the fileStream object which 
            ' which have in it the info
            ser_Labels = serializer.Deserialize(myFileStream)

            For i = 0 To 255
                If ser_Labels(i) Is Nothing Then
                    Exit For
                End If

                Dim frm As New frmDeviceConfiguration

                frm.dev_myLocation = ser_Labels(i).ser_dev_myLocation
                frm.dev_distance = ser_Labels(i).ser_dev_distance
                frm.dev_communicationDevices = ser_Labels(i).ser_dev_communicationDevices

                frm.dev_Flashing = ser_Labels(i).ser_dev_Flashing
                frm.dev_Blank = ser_Labels(i).ser_dev_Blank
                frm.dev_description = ser_Labels(i).ser_dev_description
                frm.dev_GasPrice = ser_Labels(i).ser_dev_GasPrice
                frm.dev_FontType = ser_Labels(i).ser_dev_FontType
                frm.dev_Line1Text = ser_Labels(i).ser_dev_Line1Text
                frm.dev_Line2Text = ser_Labels(i).ser_dev_Line2Text

                device.Password = ser_Labels(i).ser_dev_Password
                device.PortNumber = ser_Labels(i).ser_dev_PortNumber

                myDevices.Add(frm)

            Next


            ' Close the file.
            myFileStream.Close()
            Return True
            ' catch any errors with a messagebox.
        Catch objException As Exception

            'If there is an error, close the file stream.
            If myFileStream IsNot Nothing Then
                myFileStream.Close()
            End If

            ' Pop up a messagebox showing the error.
            MsgBox(objException.Message)
            Return False
        End Try

    End Function

    'Detect COM ports
    Private Sub DetectCOMPorts()
        myPort = System.IO.Ports.SerialPort.GetPortNames()

    End Sub

    'Set Button to change Picture and save the new path in Settings
    Private Sub PictureBoxCompanyLogo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxCompanyLogo.DoubleClick
        Try
            If OpenFileCompanyLogo.ShowDialog = Windows.Forms.DialogResult.OK Then
                My.Settings.BitmapPath = OpenFileCompanyLogo.FileName
                Dim newpicture As New Bitmap(My.Settings.BitmapPath)
                PictureBoxCompanyLogo.BackgroundImage = newpicture
                My.Settings.Save()
            End If
        Catch ex As Exception
            MsgBox("Σφάλμα εισαγωγής αρχείου εικόνας!", vbExclamation)
        End Try


    End Sub

    ' Disconnect the device on closing
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            device.disconnectDevice(True)

        Catch ex As Exception
            End

        End Try
    End Sub


    'Load saved data from Settings
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            'Read data from file.
            If deserializeScenario() Then
                addLabels()
                captureF1(Keys.F1)
                captureF1(Keys.F1)

            Else
                MsgBox("Οι συσκεύες δε μπορούν να φορτωθούν.")
            End If

            ' The logo comes last: a missing picture throws, and the devices are loaded by then.
            If My.Settings.BitmapPath Is Nothing Or My.Settings.BitmapPath = "" Then
                PictureBoxCompanyLogo.BackgroundImage = PictureBoxCompanyLogo.InitialImage
            Else
                Dim newpicture As New Bitmap(My.Settings.BitmapPath)
                PictureBoxCompanyLogo.BackgroundImage = newpicture
            End If

        Catch objException As Exception

            MsgBox("΄Το λογότυπο της εταιρίας δεν υπάρχει. Σιγουρευτείτε ότι δεν το έχετε μετονομάσει/μετακινήσει ή διαγράψει.")
            PictureBoxCompanyLogo.BackgroundImage = PictureBoxCompanyLogo.InitialImage
        End Try

        Try
            device.connectDevice(True, False)
        Catch ex As Exception
            MsgBox("Αδυναμία δημιουργίας σύνδεσης με bluetooth")
        End Try

    End Sub

    ' Add button to add new labels
    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        If PanelLabels.Controls.Count < 5 Then
            PanelLabels.Padding = New Padding(8, 0, 0, 0)
        Else
            PanelLabels.Padding = New Padding(0, 0, 0, 0)
        End If
        ButtonAdd.Visible = False
        ButtonAdd.Enabled = False
        LblChangeMode.Visible = False
        LabelEditMode.Text = "ΕΙΣΑΓΩΓΗ"
        LabelEditNormal.Text = "Εισαγωγή άλλης ετικέτας τιμής"
        LabelGeneralHelp.TextAlign = ContentAlignment.BottomCenter
        LabelGeneralHelp.Text = "Διαγραφή επιλεγμένης" & vbCr & "συσκευής"
        LabelAdd.Text = "Έξοδος"
        'Add label in Panel
        Dim frm As New frmDeviceConfiguration(Me.Location, PanelLabels.Location)
        frm.ShowDialog()

        ' Store new device at arraylist, object in the end, add(bject)
        myDevices.Add(frm)

        ButtonAdd.Visible = True
        ButtonAdd.Enabled = True
        LblChangeMode.Visible = True
        LabelEditMode.Text = "ΕΠΕΞΕΡΓΑΣΙΑ"
        LabelEditNormal.Text = ""
        LabelGeneralHelp.Text = "Γενική βοήθεια"
        LabelGeneralHelp.TextAlign = ContentAlignment.TopCenter
        LabelAdd.Text = "Εισαγωγή νέων ετικετών"
        addLabels()

    End Sub

    ' Fucntion to delete devices
    Public Sub deleteLabel(ByVal index As Integer)
        ' Change status of label to deleted and refresh
        myDevices(index).tag = "D"
        addLabels()
    End Sub

    ' Function to retrieve forgotten password
    Public Sub getPassword()
        Try
            ' Disconnect device
            If device.Connected = True Then
                device.disconnectDevice(True)
            End If
            If device.Connected = False Then
                device.justOpenCommunication(False)
            End If
            ' Send command to device for password recovery
            Dim myResponse As String = device.readFromDevice(ControlChars.SOH & "Z" & device.Address & ControlChars.STX & "GK1" & ControlChars.EOT)
            device.justCloseCommunication()
            Dim myKey As String = myResponse.Substring( _
            myResponse.IndexOf(ControlChars.STX) + 4, _
            myResponse.IndexOf(ControlChars.ETX) - myResponse.IndexOf(ControlChars.STX) - 4)

            Dim mySentence As String

            mySentence = "Παρακαλώ επικοινωνήστε με την υποστήριξη της εταιρείας Example Co και δώστε " & vbCrLf & _
            "το παρακάτω σειριακό κλειδί, καθώς και τα στοιχεία σας, για να λάβετε το ξεχασμένο κωδικό σας." & vbCrLf & _
            "Τηλ: 000 0000 000" & vbCrLf & _
            "support@vendor.example"

            MsgBox(mySentence & vbCrLf & "Serial Key: - " & myKey & " -", MsgBoxStyle.Information)
        Catch ex As Exception
            device.justCloseCommunication()
            MsgBox("Σφάλμα κατά την ανάκτηση του χαμένου κωδικού.")
        End Try
    End Sub

    Private Sub clearArray()
scanAgain:
        For i As Integer = 0 To myDevices.Count - 1
            If myDevices(i).tag = "D" Then
                myDevices.RemoveAt(i)
                GoTo scanAgain
            End If
        Next
    End Sub

    ' handle devices labeling
    Private Sub addLabels()
        clearArray()
        PanelLabels.Controls.Clear()

        For i As Integer = 0 To myDevices.Count - 1

            'declare frmGasPriceLabel object
            Dim frmGasPriceLabel As New frmGasPriceLabel
            Try

                ' map array and object variables to actual attributes
                frmGasPriceLabel.GroupBoxTemplate.Tag = i
                frmGasPriceLabel.Label1.Text = myDevices(i).dev_description

                If CDbl(myDevices(i).dev_GasPrice) < 0 Then
                    myDevices(i).dev_GasPrice = "0,000"
                End If

                frmGasPriceLabel.NumericUpDownGasPrice.Value = myDevices(i).dev_GasPrice
                frmGasPriceLabel.CheckBoxFlashing.Checked = myDevices(i).dev_Flashing
                frmGasPriceLabel.CheckBoxBlank.Checked = myDevices(i).dev_Blank

                frmGasPriceLabel.NumericUpDownGasPrice.ForeColor = Color.Yellow
                frmGasPriceLabel.NumericUpDownGasPrice.BackColor = Color.Black

                PanelLabels.Controls.Add(frmGasPriceLabel.getTemplate())
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        captureF1(e.KeyCode)
    End Sub

    Private Sub ButtonAdd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ButtonAdd.KeyDown
        captureF1(e.KeyCode)
    End Sub

    ' handle Button F1
    Private Sub btnExit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnExit.KeyDown
        captureF1(e.KeyCode)
    End Sub
    Private Sub btnUpdateDateTime_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnUpdateDateTime.KeyDown
        captureF1(e.KeyCode)
    End Sub
    Private Sub btnCommSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnCommSettings.KeyDown
        captureF1(e.KeyCode)
    End Sub
    Private Sub btnForgotPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnForgotPass.KeyDown
        captureF1(e.KeyCode)
    End Sub

    ' Check for F1 key
    Public Sub captureF1(ByVal myKey As System.Windows.Forms.Keys)

        If myKey = Keys.F1 Then
            Select Case PanelMiddle.BackColor
                Case Color.Firebrick
                    PanelMiddle.BackColor = Color.DimGray
                    PictureBoxLeft.BackColor = Color.DimGray
                    PictureBoxRight.BackColor = Color.DimGray
                    PanelLabels.BackColor = Color.Black

                    btnUpdateDateTime.Visible = True
                    btnCommSettings.Visible = True
                    btnForgotPass.Visible = True
                    lblSend.Visible = False
                    ButtonAdd.Visible = True
                    ButtonAdd.Enabled = True
                    LabelEditMode.Visible = True
                    LabelEditNormal.Visible = True
                    LabelGeneralHelp.Visible = True
                    LabelAdd.Visible = True
                    PictureBoxUpdate.Visible = False
                    btnExit.Visible = False
                    handleLabels(False)

                    ' Left
                    LabelEditMode.Text = "ΡΥΘΜΙΣΕΙΣ"
                    ' Mid Left
                    LabelEditNormal.Text = ""
                    ' Mid Right
                    LabelGeneralHelp.Text = "Γενική Βοήθεια"
                    ' Right
                    LabelAdd.Text = "Προσθήκη νέας ετικέτας"

                    LblChangeMode.Text = "Πατήστε F1 για έξοδο"
                Case Color.DimGray
                    PanelMiddle.BackColor = Color.Firebrick
                    PictureBoxLeft.BackColor = Color.Firebrick
                    PictureBoxRight.BackColor = Color.Firebrick
                    PanelLabels.BackColor = Color.DimGray

                    btnUpdateDateTime.Visible = False
                    btnCommSettings.Visible = False
                    btnForgotPass.Visible = False
                    lblSend.Visible = True
                    ButtonAdd.Visible = False
                    ButtonAdd.Enabled = False
                    LabelEditMode.Visible = False
                    LabelEditNormal.Visible = False
                    LabelGeneralHelp.Visible = False
                    LabelAdd.Visible = False
                    PictureBoxUpdate.Visible = True
                    btnExit.Visible = True
                    handleLabels(True)
                    LblChangeMode.Text = "Πατήστε F1 για το Μενού Ρυθμίσεων"
            End Select
        End If
    End Sub

    ' Handle labels
    Private Sub handleLabels(ByVal status As Boolean)
        For i As Integer = 0 To PanelLabels.Controls.Count - 1
            Dim deviceSelected As Object = PanelLabels.Controls(i)
            deviceSelected.controls(0).enabled = status
            deviceSelected.controls(0).visible = status
            deviceSelected.controls(1).enabled = False
            deviceSelected.controls(1).visible = False
            deviceSelected.controls(2).enabled = False
            deviceSelected.controls(2).visible = False
            deviceSelected.controls(3).enabled = Not status
            deviceSelected.controls(3).visible = Not status
            deviceSelected.controls(4).enabled = status
        Next
    End Sub

    Private Sub PanelTop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelTop.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Cursor = Cursors.SizeAll
            moveFlag = True
            startLocationInForm = MousePosition - Location
        End If
    End Sub

    ' Handles moving
    Private Sub PanelTop_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelTop.MouseMove
        If moveFlag Then
            Location = MousePosition - startLocationInForm
        End If
    End Sub

    Private Sub PanelTop_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelTop.MouseUp
        If moveFlag Then
            moveFlag = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub PictureBoxUpdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PictureBoxUpdate.KeyDown
        captureF1(e.KeyCode)
    End Sub

    Private Sub PictureBoxUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxUpdate.Click

        'Us a double for loop to implement groupbox recognition
        ' i index for serial number inside class
        ' have the addresses and the descriptions and send with that order
        Try
            ' Within a loop
            Dim i As Integer 'same as in list


            PictureBoxUpdate.Focus()
            Cursor = Cursors.WaitCursor

            For i = 0 To myDevices.Count - 1 'same as in list
                Dim labelGroupBox = CType(PanelLabels.Controls(i), GroupBox)
                Dim deviceConfig = CType(myDevices(CInt(labelGroupBox.Tag)), frmDeviceConfiguration)
                'use it to temporaliy keep the information we need
                Dim textToSend As String = ""

                Select Case deviceConfig.dev_Blank
                    Case False
                        textToSend = deviceConfig.dev_GasPrice
                    Case True
                        textToSend = "::::"

                End Select

                ' set the flag 
                Dim flashFlag As Char = "S"

                Select Case deviceConfig.dev_Flashing
                    Case False
                        flashFlag = "S"
                    Case True
                        flashFlag = "F"
                End Select

                If labelGroupBox.Controls(4).ForeColor = Color.White And labelGroupBox.Controls(4).BackColor = Color.Red Then

                    ' We iterate once for each of the devices's register
                    For j As Integer = 0 To deviceConfig.dev_communicationDevices.Length - 1
                        temp_Device = deviceConfig.dev_communicationDevices(j)

                        If (temp_Device Is Nothing) Then
                            Continue For
                        End If

                        Dim tmp_gasAddress = temp_Device.gasAddress
                        If device.Connected = False Then
                            device.connectDevice(True, False)
                        End If

                        ' A variable for handling temporaly our incoming information, initialized as empty

                        Dim incomingInformation As String = ""
                        ' A try catch block catching the exception if something goes wrong


                        Try
                            ' Commands constructed with escape characters to eliminate error chance 
                            ' Send command to device for data writing
                            device.writeToDevice(ControlChars.SOH & "Z00" & ControlChars.STX & "Sf" & tmp_gasAddress & flashFlag & textToSend & ControlChars.EOT)
                            incomingInformation = device.readFromDevice(ControlChars.SOH & "Z00" & ControlChars.STX & "Gf" & tmp_gasAddress & ControlChars.EOT)

                        Catch ex As Exception

                        End Try

                        If incomingInformation.IndexOf(textToSend) > -1 Then
                            ' The device recieved the correct information
                            labelGroupBox.Controls(4).ForeColor = Color.Yellow
                            labelGroupBox.Controls(4).BackColor = Color.Black

                            ' if the text(information sent) is not equal to incoming information 
                        Else

                        End If
                        ' go to next device if it exists
                    Next

                    ' close if
                    ' if the device is not the one to change
                End If
                ' go to next labelGroupBox 
            Next

            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub

    ' Exit button
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        serializeScenario()
        Application.Exit()
    End Sub

    Private Sub PanelLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelLabels.Click
        PanelLabels.Focus()
    End Sub
    Private Sub PanelLabels_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelLabels.MouseClick
        PanelLabels.Focus()
    End Sub
    Private Sub PictureBoxUpdate_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxUpdate.MouseHover
        PictureBoxUpdate.BackColor = Color.Blue
    End Sub
    Private Sub PictureBoxUpdate_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxUpdate.MouseLeave
        PictureBoxUpdate.BackColor = Color.Transparent
    End Sub
    Public Shared DaylightSavingTime As Boolean = True

    ' Handles the synchronizing of date/time
    Private Sub btnUpdateDateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateDateTime.Click

        ' Use try catch block 
        Try

            ' Synchronize the device clock
            If device.syncTimeDate() = False Then
                ' error
                MsgBox("Ο ορισμός απέτυχε. Παρακαλώ προσπαθήστε ξανα.")
            End If

        Catch ex As Exception
            ' Ignore errors
        End Try

    End Sub

    ' A dialog that handles communication settings, devices in serial port
    Private Sub btnCommSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommSettings.Click
        frmDeviceSettings.Show()
        Me.Enabled = False

    End Sub

    ' Handles devices missed password recovery
    Private Sub btnForgotPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForgotPass.Click
        getPassword()
    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs)

    End Sub

    Public Delegate Sub SetTextCallback(ByVal text As String)
End Class
