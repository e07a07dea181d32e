' Shares one serial port object, default baud rates and modem state, and polls the port for
' incoming bytes on a timer. On each tick the handler stops the timer, drains the port one byte at
' a time into tmpSTR, then restarts it, so ticks cannot overlap; any exception turns the timer off
' for good. readPortResponse pumps pending UI messages, reads one byte and discards whatever else
' is buffered.
Option Strict Off
Option Explicit On


Module mdlCommPort
    '   The SELECTED COMM PORT
    '=================================================================================   
    Public BT_BaudRate As Integer = 115200
    Public Wired_BaudRate As Integer = 38400
    Public RF_BaudRate As Integer = 9600

    Friend m_CommPort As New ClassRs232
    Friend m_IsModemFound As Boolean = False
    Friend m_ModemPort As Integer = 0

    Friend WithEvents TimerReadCommPort As New Timers.Timer

    Public opt As Boolean = False
    Public tmpSTR As String = ""

    Private Sub TimerReadCommPort_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerReadCommPort.Elapsed
        tmpSTR = ""
        Try
            TimerReadCommPort.Stop()
            ' Each pass reads one byte, and the loop ends when Read returns -1. Bytes valued 0 are
            ' dropped, and tmpSTR is emptied at the start of every tick.
            Do While m_CommPort.Read(1) <> -1
                If m_CommPort.InputStream(0) > 0 And m_CommPort.InputStream(0) <= 255 Then
                    tmpSTR = tmpSTR & (Chr(m_CommPort.InputStream(0)))
                End If
            Loop
            TimerReadCommPort.Start()
        Catch ex As Exception
            TimerReadCommPort.Enabled = False
        End Try
    End Sub

    '=================================================================================
    Public Function readPortResponse() As String

        Dim ResponseString As String = ""

        Application.DoEvents()

        Try

            m_CommPort.Read(1)
            ResponseString = ResponseString & (Chr(m_CommPort.InputStream(0)))

            ' Only the first byte read is returned, so any further buffered input is lost to later
            ' reads.
            m_CommPort.ClearInputBuffer()
            readPortResponse = ResponseString

        Catch ex As Exception
            m_CommPort.Close()
            readPortResponse = False
        End Try

    End Function

End Module
