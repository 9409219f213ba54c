' Checks Form1 through its controls the way a user would. Each test shows a fresh form, clicks
' buttons by control name, pumps the message loop so timer ticks run, and then reads the result
' text box and the received list. The port used is steered by the COMN environment variables. Each
' test that changes them puts them back in a Finally block, so later tests again see the loopback
' device. Tests that open the port close it at the end, so the next form can open it.
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Drives Form1 as the program joins it. Run under stubs/loopback.sh, so that port 1 is a loopback
''' device that sends back what is written to it.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so each test gets its own form, and
    ''' Dispose closes it.
    ''' </summary>
    Private ReadOnly m_Form As New Form1()

    Public Sub New()
        m_Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Form.Close()
    End Sub

    Private Function Find(ByVal name As String) As Control
        ' Searches nested controls too; an unknown name gives an empty array and indexing it
        ' throws.
        Return m_Form.Controls.Find(name, True)(0)
    End Function

    Private Sub Click(ByVal name As String)
        CType(Find(name), Button).PerformClick()
    End Sub

    ' Lets timer1 tick a few times.
    Private Sub Ticks()
        ' Sleeping alone would let no timer tick run; DoEvents handles the queued messages for
        ' about 700 ms.
        Dim until As Date = Date.Now.AddMilliseconds(700)
        While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Private Function Result() As String
        Return Find("TXT_RESULT").Text
    End Function

    Private Function Received() As ListBox.ObjectCollection
        Return CType(Find("LST_RECEIVED"), ListBox).Items
    End Function

    <Fact>
    Public Sub LoadFillsTheListsAndLeavesOnlyOpenEnabled()
        Dim port = CType(Find("LST_PORT"), ComboBox)
        Dim baudRate = CType(Find("LST_BAUDRATE"), ComboBox)
        Dim flowControl = CType(Find("LST_HWFLOWCONTROL"), ComboBox)
        Assert.Equal({"1", "2", "3", "4"}, port.Items.Cast(Of String)())
        Assert.Equal("1", port.SelectedItem)
        Assert.Equal({"1200", "2400", "4800", "9600", "14400", "28800", "57600"}, baudRate.Items.Cast(Of String)())
        Assert.Equal("9600", baudRate.SelectedItem)
        Assert.Equal({"On", "Off"}, flowControl.Items.Cast(Of String)())
        Assert.Equal("On", flowControl.SelectedItem)
        Ticks()
        Assert.True(Find("BTN_OPEN").Enabled)
        Assert.False(Find("BTN_SEND").Enabled)
    End Sub

    <Fact>
    Public Sub OpenWithNoDeviceShowsAnErrorAndKeepsSendDisabled()
        Dim device As String = Environment.GetEnvironmentVariable("COM1")
        ' A path that doesn't exist makes the open fail, so the result must be a non-zero code.
        Environment.SetEnvironmentVariable("COM1", "/nonexistent/device")
        Try
            Click("BTN_OPEN")
        Finally
            ' When COM1 was unset, device is Nothing and this removes the variable again.
            Environment.SetEnvironmentVariable("COM1", device)
        End Try
        Assert.NotEqual("0", Result())
        Ticks()
        Assert.False(Find("BTN_SEND").Enabled)
    End Sub

    <Fact>
    Public Sub OpenShowsZeroAndEnablesTheCommandControls()
        Click("BTN_OPEN")
        Assert.Equal("0", Result())
        Ticks()
        Assert.False(Find("BTN_OPEN").Enabled)
        Assert.True(Find("BTN_SEND").Enabled)
        Assert.True(Find("TXT_COMMAND").Enabled)
        Assert.True(Find("LST_RECEIVED").Enabled)
        Click("BTN_CLOSE")
    End Sub

    <Fact>
    Public Sub OpenUsesThePortAndBaudRatePickedInTheLists()
        Dim device As String = Environment.GetEnvironmentVariable("COM1")
        Environment.SetEnvironmentVariable("COM1", "/nonexistent/device")
        Environment.SetEnvironmentVariable("COM2", device)
        ' Index 1 picks "2" and index 6 picks "57600", as the load test lists them; only COM2
        ' names a working device, so a zero result shows the picked port was used.
        CType(Find("LST_PORT"), ComboBox).SelectedIndex = 1
        CType(Find("LST_BAUDRATE"), ComboBox).SelectedIndex = 6
        Try
            Click("BTN_OPEN")
        Finally
            Environment.SetEnvironmentVariable("COM1", device)
            Environment.SetEnvironmentVariable("COM2", Nothing)
        End Try
        Assert.Equal("0", Result())
        ' stty reports the speed the device was set to, which shows the picked baud rate reached
        ' the port.
        Dim stty = Process.Start(New ProcessStartInfo("stty", "-F " & device & " speed") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.Equal("57600", stty.StandardOutput.ReadToEnd().Trim())
        Click("BTN_CLOSE")
    End Sub

    <Fact>
    Public Sub SendListsWhatComesBackOneRowEach()
        Click("BTN_OPEN")
        Ticks()
        Click("BTN_SEND")
        Assert.Equal("0", Result())
        Ticks()
        Find("TXT_COMMAND").Text = "ATI3"
        ' The first send used the command box's text as loaded, which the assertion below expects
        ' to be AT.
        Click("BTN_SEND")
        Ticks()
        ' A second wait gives the echo time to come back; each command should be its own row,
        ' ending in the carriage return the write adds.
        Ticks()
        Assert.Equal({"AT" & vbCr, "ATI3" & vbCr}, Received().Cast(Of String)())
        Click("BTN_CLOSE")
    End Sub

    <Fact>
    Public Sub CloseShowsZeroAndEnablesOpenAgain()
        Click("BTN_OPEN")
        Ticks()
        Click("BTN_CLOSE")
        Assert.Equal("0", Result())
        Ticks()
        Assert.True(Find("BTN_OPEN").Enabled)
        Assert.False(Find("BTN_SEND").Enabled)
    End Sub

    <Fact>
    Public Sub CloseBeforeOpenShowsAnErrorAndLeavesThePortClosed()
        Click("BTN_CLOSE")
        Assert.NotEqual("0", Result())
        ' Closing with nothing open must fail without setting the form's open flag.
        Assert.False(m_Form.m_bPortOpened)
    End Sub
End Class
