' Holds the fixed user-facing texts for serial port, modem and read errors, plus field labels, as
' public constants shared by the rest of the program. The strings are mostly English, with a few
' in Greek, so display text can be changed here without touching the callers.
Option Strict Off
Option Explicit On

Module mdlLocalize
    'RS232 TIS
    '=======================================================

    Public Const mbd_PortDoNotOpen As String = "Could not open port"
    ''' <summary>
    ''' mbd_NoCommunication2 ends with a colon and a space, so it reads as a prefix for the error
    ''' detail that follows it.
    ''' </summary>
    Public Const mbd_NoCommunication1 As String = "Unable to communicate with the Device!"
    Public Const mbd_NoCommunication2 As String = "Error: "

    '=== MODEM STATUS ===
    '=================================================================================

    Public Const mdb_ModemNoRespond As String = "Modem did not respond. Connection timeout occured"


    '=================================================================================
    Public Const mdb_ModemConnectedIn As String = "Modem is connected in COM"
    Public Const mdb_NoModemConnectedIn As String = "No modem connected in COM"
    Public Const mdb_ModemDisconnectedFrom As String = "Modem is disconnected from COM"
    Public Const mdb_Parity As String = "None"
    ''' <summary>
    ''' CONNECT is the standard Hayes modem result code that reports an established call.
    ''' </summary>
    Public Const mdb_ConnectResponse As String = "CONNECT"
    Public Const mdb_MyDevice As String = "myDevice"
    ''' <summary>
    ''' These labels end in a colon and read as captions placed before a displayed value.
    ''' </summary>
    Public Const mdb_CommPort As String = "CommPort No.:"
    Public Const mdb_CommSettings As String = "Comm Settings:"
    Public Const mdb_TelephoneNo As String = "Telephone No.:"
    Public Const mdb_IPAdrress As String = "IP Address:"
    Public Const mdb_PortNo As String = "Port No.:"
    Public Const mdb_BaudRate As String = "Baud Rate:"
    Public Const mdb_Address As String = "Address"
    Public Const mdb_ErrorInOpeningRecordFile As String = "Error in opening record file!"
    Public Const mbd_ErrorCode As String = "Error Code:"
    Public Const mdb_InitializeAndOpenPort As String = "Please initialize and open port before using this method"

    Public Const mdb_NoModemStatus As String = "Unable to get modem status"
    Public Const mdb_NoSetComState As String = "Unable to set COM state"
    Public Const mdb_NoOpenCom As String = "Unable to open COM"

    ''' <summary>
    ''' Several of these texts end with a colon, a space or both, so detail can be appended. The two
    ''' overlapped-read texts differ only in that ending.
    ''' </summary>
    Public Const mdb_ComReadIncomplete As String = "Read operation incomplete"
    Public Const mdb_ComReadError As String = "Read operation error "
    Public Const mdb_OverlappedReadError As String = "Overlapped Read Error: "
    Public Const mdb_TimeoutError As String = "Timeout error"
    Public Const mdb_OverlappedReadError1 As String = "Overlapped read error"
    Public Const mdb_ReadError As String = "Read Error: "

    ''' <summary>
    ''' These messages and mdb_NoTabsToRemove are written in Greek, unlike the English constants
    ''' above.
    ''' </summary>
    Public Const mdb_WrongPassword As String = "Λάθος κωδικός"
    Public Const mdb_DeviceNotResponding As String = "Η συσκευή δεν ανταποκρίνεται"
    Public Const mdb_GroupBoxCommPort As String = "Comm Port"

    Public Const mdb_NoTabsToRemove As String = "Δεν υπάρχουν άλλες καρτέλες για αφαίρεση"

End Module
