''' <summary>
''' Stand-in for the COM component's port object, a Windows COM server that can't be had here. It
''' holds only the members that Form1 calls and hands each on to SerialPort. Port N is the device
''' that the environment variable COMN names (COM1=/dev/ttyUSB0), else the Windows name COMN. No
''' member throws: a call that fails sets LastError to a non-zero code, one that works sets it to 0.
''' </summary>
Public Class ComPortClass
    Private m_Port As System.IO.Ports.SerialPort

    Public Property PortID As Integer
    Public Property BaudRate As Integer
    Public Property LastError As Integer

    Public Sub Open()
        Dim device As String = Environment.GetEnvironmentVariable("COM" & PortID)
        If String.IsNullOrEmpty(device) Then device = "COM" & PortID
        Try
            m_Port = New System.IO.Ports.SerialPort(device, BaudRate)
            m_Port.Open()
            LastError = 0
        Catch
            m_Port = Nothing
            LastError = 1
        End Try
    End Sub

    ' Closing a port that isn't open fails, as m_Port is then Nothing.
    Public Sub Close()
        Try
            m_Port.Close()
            m_Port = Nothing
            LastError = 0
        Catch
            LastError = 1
        End Try
    End Sub

    ' A modem command line ends with a carriage return.
    Public Sub WriteString(ByVal text As String)
        Try
            m_Port.Write(text & vbCr)
            LastError = 0
        Catch
            LastError = 1
        End Try
    End Sub

    ' Returns what came in since the last call, or "". ReadExisting blocks under Mono when nothing
    ' is waiting, so it is only called when BytesToRead says there is something.
    Public Function ReadString() As String
        ReadString = ""
        Try
            If m_Port.BytesToRead > 0 Then ReadString = m_Port.ReadExisting()
            LastError = 0
        Catch
            LastError = 1
        End Try
    End Function
End Class
