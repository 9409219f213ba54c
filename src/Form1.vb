Option Explicit

''' <summary>
''' Drives a serial port through the COM object. Load creates the object and fills the port,
''' baud-rate and flow-control lists. Open, Close and Send call the object and show its LastError in
''' TXT_RESULT. m_bPortOpened is set only by Open and Close, and the timer reads it. On each tick
''' the timer enables or disables the controls from that flag and, while it is set, polls ReadString
''' and lists any non-empty text read without error.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in Form1_Load, so the button handlers depend on Load having run first.
    ''' </summary>
    Public m_ComPort As ACOMPORTLib.ComPortClass
    Public m_bPortOpened As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub TXT_URLCOMP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles TXT_URLCOMP.LinkClicked
        Process.Start("http://www.vendor.example/files/comcomponent/acomport.dll")
    End Sub

    Private Sub TXT_URLMANUAL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles TXT_URLMANUAL.LinkClicked
        Process.Start("http://www.vendor.example/files/comcomponent/manual.htm")
    End Sub

    Private Sub BTN_OPEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_OPEN.Click
        m_ComPort.PortID = Val(LST_PORT.Text)
        m_ComPort.BaudRate = Val(LST_BAUDRATE.Text)

        m_ComPort.Open()
        TXT_RESULT.Text = m_ComPort.LastError.ToString()

        ' Only a LastError of 0 marks the port open; any other code keeps Send disabled on the
        ' next tick.
        If (m_ComPort.LastError = 0) Then
            m_bPortOpened = True
        Else
            m_bPortOpened = False
        End If
    End Sub

    Private Sub BTN_CLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_CLOSE.Click
        m_ComPort.Close()
        TXT_RESULT.Text = m_ComPort.LastError.ToString()

        ' The flag is cleared whatever Close reports, so the next tick enables Open again.
        m_bPortOpened = False
    End Sub

    Private Sub BTN_SEND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_SEND.Click
        m_ComPort.WriteString(TXT_COMMAND.Text)
        TXT_RESULT.Text = m_ComPort.LastError.ToString()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_ComPort = New ACOMPORTLib.ComPortClass()

        For i As Int16 = 1 To 4 Step 1
            LST_PORT.Items.Add(i.ToString())
        Next
        LST_PORT.SelectedIndex = 0

        LST_BAUDRATE.Items.Add("1200")
        LST_BAUDRATE.Items.Add("2400")
        LST_BAUDRATE.Items.Add("4800")
        LST_BAUDRATE.Items.Add("9600")
        LST_BAUDRATE.Items.Add("14400")
        LST_BAUDRATE.Items.Add("28800")
        LST_BAUDRATE.Items.Add("57600")
        ' Index 3 selects "9600".
        LST_BAUDRATE.SelectedIndex = 3

        LST_HWFLOWCONTROL.Items.Add("On")
        LST_HWFLOWCONTROL.Items.Add("Off")
        LST_HWFLOWCONTROL.SelectedIndex = 0

    End Sub

    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick
        ' Runs every 200 ms, as the designer sets timer1's interval.
        If m_bPortOpened Then
            BTN_OPEN.Enabled = False
            BTN_SEND.Enabled = True
            TXT_COMMAND.Enabled = True
            LST_RECEIVED.Enabled = True

            Dim recvdata As String
            recvdata = m_ComPort.ReadString()
            ' Empty reads are skipped so that idle ticks add no blank rows.
            If m_ComPort.LastError = 0 And recvdata <> "" Then
                LST_RECEIVED.Items.Add(recvdata)
            End If
        Else
            BTN_OPEN.Enabled = True
            BTN_SEND.Enabled = False
            TXT_COMMAND.Enabled = False
            LST_RECEIVED.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment, and the COM object is created on this
    ''' thread.
    ''' </summary>
    <System.STAThread()> _
    Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1)
    End Sub

End Class
