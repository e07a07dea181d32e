Imports System.Drawing

''' <summary>
''' Container whose fields are serialized together, including the device settings held in the array
''' below.
''' </summary>
<Serializable()> Public Class clsToSerialize
    Public ser_dev_myLocation As Point
    Public ser_dev_distance As Point
    ''' <summary>
    ''' Slots 0 to 255 (256 in all), each Nothing until assigned.
    ''' </summary>
    Public ser_dev_communicationDevices(255) As clsDevice
    Public ser_dev_Flashing As Boolean = False
    Public ser_dev_Blank As Boolean = False
    Public ser_dev_description As String
    Public ser_dev_GasPrice As String
    Public ser_dev_Password As String
    Public ser_dev_PortNumber As String
    Public ser_dev_FontType As Int16 = 1
    Public ser_dev_Line1Text As String
    Public ser_dev_Line2Text As String
End Class
