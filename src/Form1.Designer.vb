Partial Class Form1

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents label14 As System.Windows.Forms.Label
    Friend WithEvents TXT_RESULT As System.Windows.Forms.Label
    Friend WithEvents TXT_URLCOMP As System.Windows.Forms.LinkLabel
    Friend WithEvents TXT_URLMANUAL As System.Windows.Forms.LinkLabel
    Friend WithEvents label13 As System.Windows.Forms.Label
    Friend WithEvents groupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents timer1 As System.Windows.Forms.Timer
    Friend WithEvents LST_RECEIVED As System.Windows.Forms.ListBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents BTN_SEND As System.Windows.Forms.Button
    Friend WithEvents TXT_COMMAND As System.Windows.Forms.TextBox
    Friend WithEvents groupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BTN_CLOSE As System.Windows.Forms.Button
    Friend WithEvents BTN_OPEN As System.Windows.Forms.Button
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents LST_HWFLOWCONTROL As System.Windows.Forms.ComboBox
    Friend WithEvents LST_BAUDRATE As System.Windows.Forms.ComboBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents LST_PORT As System.Windows.Forms.ComboBox
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents groupBox1 As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.groupBox4 = New System.Windows.Forms.GroupBox
        Me.LST_RECEIVED = New System.Windows.Forms.ListBox
        Me.groupBox3 = New System.Windows.Forms.GroupBox
        Me.TXT_RESULT = New System.Windows.Forms.Label
        Me.label4 = New System.Windows.Forms.Label
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.BTN_SEND = New System.Windows.Forms.Button
        Me.TXT_COMMAND = New System.Windows.Forms.TextBox
        Me.label14 = New System.Windows.Forms.Label
        Me.TXT_URLCOMP = New System.Windows.Forms.LinkLabel
        Me.pictureBox1 = New System.Windows.Forms.PictureBox
        Me.TXT_URLMANUAL = New System.Windows.Forms.LinkLabel
        Me.label13 = New System.Windows.Forms.Label
        Me.label12 = New System.Windows.Forms.Label
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.BTN_CLOSE = New System.Windows.Forms.Button
        Me.BTN_OPEN = New System.Windows.Forms.Button
        Me.label3 = New System.Windows.Forms.Label
        Me.LST_HWFLOWCONTROL = New System.Windows.Forms.ComboBox
        Me.LST_BAUDRATE = New System.Windows.Forms.ComboBox
        Me.label2 = New System.Windows.Forms.Label
        Me.LST_PORT = New System.Windows.Forms.ComboBox
        Me.label1 = New System.Windows.Forms.Label
        Me.label11 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.groupBox4.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'timer1
        '
        Me.timer1.Enabled = True
        Me.timer1.Interval = 200
        '
        'groupBox4
        '
        Me.groupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.LST_RECEIVED})
        Me.groupBox4.Location = New System.Drawing.Point(9, 235)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(205, 132)
        Me.groupBox4.TabIndex = 52
        Me.groupBox4.TabStop = False
        Me.groupBox4.Text = "Received"
        '
        'LST_RECEIVED
        '
        Me.LST_RECEIVED.Location = New System.Drawing.Point(8, 17)
        Me.LST_RECEIVED.Name = "LST_RECEIVED"
        Me.LST_RECEIVED.Size = New System.Drawing.Size(190, 108)
        Me.LST_RECEIVED.TabIndex = 0
        '
        'groupBox3
        '
        Me.groupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.TXT_RESULT, Me.label4})
        Me.groupBox3.Location = New System.Drawing.Point(7, 187)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(207, 44)
        Me.groupBox3.TabIndex = 51
        Me.groupBox3.TabStop = False
        Me.groupBox3.Text = "Result"
        '
        'TXT_RESULT
        '
        Me.TXT_RESULT.ForeColor = System.Drawing.Color.Navy
        Me.TXT_RESULT.Location = New System.Drawing.Point(54, 22)
        Me.TXT_RESULT.Name = "TXT_RESULT"
        Me.TXT_RESULT.Size = New System.Drawing.Size(74, 16)
        Me.TXT_RESULT.TabIndex = 1
        Me.TXT_RESULT.Text = "(none)"
        '
        'label4
        '
        Me.label4.ForeColor = System.Drawing.Color.Navy
        Me.label4.Location = New System.Drawing.Point(10, 21)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(40, 16)
        Me.label4.TabIndex = 0
        Me.label4.Text = "Result:"
        '
        'groupBox2
        '
        Me.groupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.BTN_SEND, Me.TXT_COMMAND})
        Me.groupBox2.Location = New System.Drawing.Point(7, 134)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(206, 48)
        Me.groupBox2.TabIndex = 50
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "Command"
        '
        'BTN_SEND
        '
        Me.BTN_SEND.Location = New System.Drawing.Point(124, 21)
        Me.BTN_SEND.Name = "BTN_SEND"
        Me.BTN_SEND.Size = New System.Drawing.Size(73, 24)
        Me.BTN_SEND.TabIndex = 1
        Me.BTN_SEND.Text = "Send"
        '
        'TXT_COMMAND
        '
        Me.TXT_COMMAND.Location = New System.Drawing.Point(8, 21)
        Me.TXT_COMMAND.Name = "TXT_COMMAND"
        Me.TXT_COMMAND.Size = New System.Drawing.Size(110, 20)
        Me.TXT_COMMAND.TabIndex = 0
        Me.TXT_COMMAND.Text = "AT"
        '
        'label14
        '
        Me.label14.Location = New System.Drawing.Point(266, 405)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(14, 16)
        Me.label14.TabIndex = 49
        Me.label14.Text = "it."
        '
        'TXT_URLCOMP
        '
        Me.TXT_URLCOMP.Location = New System.Drawing.Point(215, 405)
        Me.TXT_URLCOMP.Name = "TXT_URLCOMP"
        Me.TXT_URLCOMP.Size = New System.Drawing.Size(53, 12)
        Me.TXT_URLCOMP.TabIndex = 48
        Me.TXT_URLCOMP.TabStop = True
        Me.TXT_URLCOMP.Text = "download"
        '
        'pictureBox1
        '
        Me.pictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictureBox1.Location = New System.Drawing.Point(5, 386)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(294, 3)
        Me.pictureBox1.TabIndex = 47
        Me.pictureBox1.TabStop = False
        '
        'TXT_URLMANUAL
        '
        Me.TXT_URLMANUAL.Location = New System.Drawing.Point(92, 419)
        Me.TXT_URLMANUAL.Name = "TXT_URLMANUAL"
        Me.TXT_URLMANUAL.Size = New System.Drawing.Size(41, 12)
        Me.TXT_URLMANUAL.TabIndex = 46
        Me.TXT_URLMANUAL.TabStop = True
        Me.TXT_URLMANUAL.Text = "manual"
        '
        'label13
        '
        Me.label13.Location = New System.Drawing.Point(127, 419)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(188, 14)
        Me.label13.TabIndex = 45
        Me.label13.Text = " about how to use a COM object"
        '
        'label12
        '
        Me.label12.Location = New System.Drawing.Point(5, 419)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(92, 14)
        Me.label12.TabIndex = 44
        Me.label12.Text = "Please check our"
        '
        'groupBox1
        '
        Me.groupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.BTN_CLOSE, Me.BTN_OPEN, Me.label3, Me.LST_HWFLOWCONTROL, Me.LST_BAUDRATE, Me.label2, Me.LST_PORT, Me.label1})
        Me.groupBox1.Location = New System.Drawing.Point(5, 5)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(210, 126)
        Me.groupBox1.TabIndex = 42
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Port"
        '
        'BTN_CLOSE
        '
        Me.BTN_CLOSE.Location = New System.Drawing.Point(126, 94)
        Me.BTN_CLOSE.Name = "BTN_CLOSE"
        Me.BTN_CLOSE.TabIndex = 7
        Me.BTN_CLOSE.Text = "Close"
        '
        'BTN_OPEN
        '
        Me.BTN_OPEN.Location = New System.Drawing.Point(47, 94)
        Me.BTN_OPEN.Name = "BTN_OPEN"
        Me.BTN_OPEN.TabIndex = 6
        Me.BTN_OPEN.Text = "Open"
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(7, 68)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(93, 14)
        Me.label3.TabIndex = 5
        Me.label3.Text = "HW Flow Control:"
        '
        'LST_HWFLOWCONTROL
        '
        Me.LST_HWFLOWCONTROL.Location = New System.Drawing.Point(103, 64)
        Me.LST_HWFLOWCONTROL.Name = "LST_HWFLOWCONTROL"
        Me.LST_HWFLOWCONTROL.Size = New System.Drawing.Size(98, 21)
        Me.LST_HWFLOWCONTROL.TabIndex = 4
        '
        'LST_BAUDRATE
        '
        Me.LST_BAUDRATE.Location = New System.Drawing.Point(103, 40)
        Me.LST_BAUDRATE.Name = "LST_BAUDRATE"
        Me.LST_BAUDRATE.Size = New System.Drawing.Size(98, 21)
        Me.LST_BAUDRATE.TabIndex = 3
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(8, 46)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(56, 14)
        Me.label2.TabIndex = 2
        Me.label2.Text = "Baudrate:"
        '
        'LST_PORT
        '
        Me.LST_PORT.DisplayMember = "scsd"
        Me.LST_PORT.Location = New System.Drawing.Point(103, 16)
        Me.LST_PORT.Name = "LST_PORT"
        Me.LST_PORT.Size = New System.Drawing.Size(98, 21)
        Me.LST_PORT.TabIndex = 1
        Me.LST_PORT.ValueMember = "scsd"
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(8, 24)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(32, 14)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Port:"
        '
        'label11
        '
        Me.label11.Location = New System.Drawing.Point(5, 392)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(308, 27)
        Me.label11.TabIndex = 43
        Me.label11.Text = "This application requires the ActivComport COM component (AComport.dll) to be inst" & _
        "alled. If not, please"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(5, 432)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 14)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "in VB.NET."
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(303, 454)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label5, Me.groupBox3, Me.groupBox2, Me.label14, Me.TXT_URLCOMP, Me.pictureBox1, Me.TXT_URLMANUAL, Me.label13, Me.label12, Me.groupBox1, Me.label11, Me.groupBox4})
        Me.Name = "Form1"
        Me.Text = "ActivComport Demo"
        Me.groupBox4.ResumeLayout(False)
        Me.groupBox3.ResumeLayout(False)
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
