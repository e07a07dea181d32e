Option Strict Off
Option Explicit On

Imports System.IO.Ports

''' <summary>
''' The serial line to the sign (Bluetooth, RF or wired COM port), on SerialPort.
''' </summary>
Public Class ClassRs232

    Public Enum DataParity
        Parity_None = 0
    End Enum

    Private m_Port As SerialPort
    Private m_InputStream As Byte() = New Byte(0) {}

    ''' <summary>
    ''' What the last Read received, first byte at index 0.
    ''' </summary>
    Public ReadOnly Property InputStream() As Byte()
        Get
            Return m_InputStream
        End Get
    End Property

    ''' <summary>
    ''' Opens the port named "COM" and the port number, afresh when it is open already; Timeout is
    ''' the read timeout in milliseconds.
    ''' </summary>
    Public Sub Open(ByVal Port As String, ByVal BaudRate As Integer, ByVal DataBit As Integer, ByVal Parity As DataParity, ByVal StopBit As Integer, ByVal BufferSize As Integer, ByVal Timeout As Integer)
        Close()
        Try
            m_Port = New SerialPort("COM" & Port, BaudRate, CType(Parity, IO.Ports.Parity), DataBit, CType(StopBit, IO.Ports.StopBits))
            m_Port.ReadBufferSize = BufferSize
            m_Port.WriteBufferSize = BufferSize
            m_Port.ReadTimeout = Timeout
            m_Port.Open()
        Catch ex As Exception
            m_Port = Nothing
            Throw New ApplicationException(mdb_NoOpenCom & Port, ex)
        End Try
    End Sub

    Public Sub Close()
        If m_Port IsNot Nothing AndAlso m_Port.IsOpen Then m_Port.Close()
    End Sub

    Public Sub ClearInputBuffer()
        If m_Port IsNot Nothing AndAlso m_Port.IsOpen Then m_Port.DiscardInBuffer()
    End Sub

    ''' <summary>
    ''' Sends each character of the text as one byte.
    ''' </summary>
    Public Sub Write(ByVal Buffer As String)
        CheckOpen()
        Dim bytes As Byte() = Text.Encoding.GetEncoding(28591).GetBytes(Buffer)
        m_Port.Write(bytes, 0, bytes.Length)
    End Sub

    ''' <summary>
    ''' Reads up to Bytes bytes into InputStream and returns how many came; -1, with
    ''' InputStream(0) = 0, when nothing came within the timeout.
    ''' </summary>
    Public Function Read(ByVal Bytes As Integer) As Integer
        CheckOpen()
        m_InputStream = New Byte(Bytes - 1) {}
        Try
            Return m_Port.Read(m_InputStream, 0, Bytes)
        Catch ex As TimeoutException
            Return -1
        End Try
    End Function

    Private Sub CheckOpen()
        If m_Port Is Nothing OrElse Not m_Port.IsOpen Then Throw New ApplicationException(mdb_InitializeAndOpenPort)
    End Sub

End Class
