Option Explicit On
Option Strict On

Imports System.Threading
Imports System.Net.NetworkInformation
Imports System.Data.OleDb
Imports System.Media
Imports System.Threading.Thread
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Web.Script.Serialization


Partial Public Class Main
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.NetworkGroup = New System.Windows.Forms.GroupBox()
        Me.SlaveDevice = New System.Windows.Forms.NumericUpDown()
        Me.RegisterStart = New System.Windows.Forms.NumericUpDown()
        Me.lbPQubeType = New System.Windows.Forms.Label()
        Me.lbPQubeVersion = New System.Windows.Forms.Label()
        Me.ViewControlButton = New System.Windows.Forms.Button()
        Me.SiteName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.IPAddress = New System.Windows.Forms.ComboBox()
        Me.ConnectionProgress = New System.Windows.Forms.ProgressBar()
        Me.DisconnectButton = New System.Windows.Forms.Button()
        Me.ConnectButton = New System.Windows.Forms.Button()
        Me.ModbusPort = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ConnectTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ExpandButton = New System.Windows.Forms.Button()
        Me.TimeoutTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.btnPQCommands = New System.Windows.Forms.Button()
        Me.btnRecorder = New System.Windows.Forms.Button()
        Me.RecordTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ImageBtns = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnC1 = New System.Windows.Forms.CheckBox()
        Me.btnC2 = New System.Windows.Forms.CheckBox()
        Me.btnC3 = New System.Windows.Forms.CheckBox()
        Me.btnC5 = New System.Windows.Forms.CheckBox()
        Me.btnC4 = New System.Windows.Forms.CheckBox()
        Me.btnC9 = New System.Windows.Forms.CheckBox()
        Me.btnC8 = New System.Windows.Forms.CheckBox()
        Me.btnC7 = New System.Windows.Forms.CheckBox()
        Me.btnC6 = New System.Windows.Forms.CheckBox()
        Me.btnC14 = New System.Windows.Forms.CheckBox()
        Me.btnC13 = New System.Windows.Forms.CheckBox()
        Me.btnC12 = New System.Windows.Forms.CheckBox()
        Me.btnC11 = New System.Windows.Forms.CheckBox()
        Me.btnC10 = New System.Windows.Forms.CheckBox()
        Me.btnPFCorrection = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.uVal1 = New System.Windows.Forms.Label()
        Me.btnDualPower = New System.Windows.Forms.Button()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.btnIHarm = New System.Windows.Forms.Button()
        Me.btnVHarm = New System.Windows.Forms.Button()
        Me.btnHF2_9k = New System.Windows.Forms.Button()
        Me.btnScope = New System.Windows.Forms.Button()
        Me.btnVFD = New System.Windows.Forms.Button()
        Me.btnCustomReg = New System.Windows.Forms.Button()
        Me.btnHF8_150k = New System.Windows.Forms.Button()
        Me.HF1minTimer = New System.Windows.Forms.Timer(Me.components)
        Me.IPAddress_Clone = New TalvoDex.myComboBox()
        Me.bkgnProgress = New System.ComponentModel.BackgroundWorker()
        Me.NetworkGroup.SuspendLayout()
        CType(Me.SlaveDevice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RegisterStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NetworkGroup
        '
        Me.NetworkGroup.Controls.Add(Me.SlaveDevice)
        Me.NetworkGroup.Controls.Add(Me.RegisterStart)
        Me.NetworkGroup.Controls.Add(Me.lbPQubeType)
        Me.NetworkGroup.Controls.Add(Me.lbPQubeVersion)
        Me.NetworkGroup.Controls.Add(Me.ViewControlButton)
        Me.NetworkGroup.Controls.Add(Me.SiteName)
        Me.NetworkGroup.Controls.Add(Me.Label5)
        Me.NetworkGroup.Controls.Add(Me.IPAddress)
        Me.NetworkGroup.Controls.Add(Me.ConnectionProgress)
        Me.NetworkGroup.Controls.Add(Me.DisconnectButton)
        Me.NetworkGroup.Controls.Add(Me.ConnectButton)
        Me.NetworkGroup.Controls.Add(Me.ModbusPort)
        Me.NetworkGroup.Controls.Add(Me.Label4)
        Me.NetworkGroup.Controls.Add(Me.Label3)
        Me.NetworkGroup.Controls.Add(Me.Label2)
        Me.NetworkGroup.Controls.Add(Me.Label1)
        Me.NetworkGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetworkGroup.Location = New System.Drawing.Point(7, 81)
        Me.NetworkGroup.Name = "NetworkGroup"
        Me.NetworkGroup.Size = New System.Drawing.Size(270, 273)
        Me.NetworkGroup.TabIndex = 0
        Me.NetworkGroup.TabStop = False
        Me.NetworkGroup.Text = "PQube Modbus TCP/IP Connection"
        '
        'SlaveDevice
        '
        Me.SlaveDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlaveDevice.Location = New System.Drawing.Point(9, 158)
        Me.SlaveDevice.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.SlaveDevice.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SlaveDevice.Name = "SlaveDevice"
        Me.SlaveDevice.Size = New System.Drawing.Size(53, 20)
        Me.SlaveDevice.TabIndex = 48
        Me.SlaveDevice.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'RegisterStart
        '
        Me.RegisterStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterStart.Location = New System.Drawing.Point(9, 200)
        Me.RegisterStart.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.RegisterStart.Name = "RegisterStart"
        Me.RegisterStart.Size = New System.Drawing.Size(53, 20)
        Me.RegisterStart.TabIndex = 47
        Me.RegisterStart.Value = New Decimal(New Integer() {7000, 0, 0, 0})
        '
        'lbPQubeType
        '
        Me.lbPQubeType.AutoSize = True
        Me.lbPQubeType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPQubeType.Location = New System.Drawing.Point(6, 16)
        Me.lbPQubeType.Name = "lbPQubeType"
        Me.lbPQubeType.Size = New System.Drawing.Size(72, 15)
        Me.lbPQubeType.TabIndex = 9
        Me.lbPQubeType.Text = "Device type:"
        '
        'lbPQubeVersion
        '
        Me.lbPQubeVersion.AutoSize = True
        Me.lbPQubeVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPQubeVersion.Location = New System.Drawing.Point(6, 37)
        Me.lbPQubeVersion.Name = "lbPQubeVersion"
        Me.lbPQubeVersion.Size = New System.Drawing.Size(82, 13)
        Me.lbPQubeVersion.TabIndex = 13
        Me.lbPQubeVersion.Text = "Device Version:"
        '
        'ViewControlButton
        '
        Me.ViewControlButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewControlButton.Location = New System.Drawing.Point(177, 174)
        Me.ViewControlButton.Name = "ViewControlButton"
        Me.ViewControlButton.Size = New System.Drawing.Size(88, 23)
        Me.ViewControlButton.TabIndex = 12
        Me.ViewControlButton.Text = "View Control"
        Me.ViewControlButton.UseVisualStyleBackColor = True
        '
        'SiteName
        '
        Me.SiteName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SiteName.Location = New System.Drawing.Point(8, 240)
        Me.SiteName.Name = "SiteName"
        Me.SiteName.Size = New System.Drawing.Size(257, 20)
        Me.SiteName.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 223)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Site Name"
        '
        'IPAddress
        '
        Me.IPAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPAddress.FormattingEnabled = True
        Me.IPAddress.Location = New System.Drawing.Point(9, 73)
        Me.IPAddress.Name = "IPAddress"
        Me.IPAddress.Size = New System.Drawing.Size(229, 21)
        Me.IPAddress.TabIndex = 0
        '
        'ConnectionProgress
        '
        Me.ConnectionProgress.Location = New System.Drawing.Point(106, 60)
        Me.ConnectionProgress.Name = "ConnectionProgress"
        Me.ConnectionProgress.Size = New System.Drawing.Size(155, 10)
        Me.ConnectionProgress.TabIndex = 0
        Me.ConnectionProgress.Visible = False
        '
        'DisconnectButton
        '
        Me.DisconnectButton.Enabled = False
        Me.DisconnectButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisconnectButton.Location = New System.Drawing.Point(177, 145)
        Me.DisconnectButton.Name = "DisconnectButton"
        Me.DisconnectButton.Size = New System.Drawing.Size(88, 23)
        Me.DisconnectButton.TabIndex = 6
        Me.DisconnectButton.Text = "Disconnect"
        Me.DisconnectButton.UseVisualStyleBackColor = True
        '
        'ConnectButton
        '
        Me.ConnectButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectButton.Location = New System.Drawing.Point(160, 102)
        Me.ConnectButton.Name = "ConnectButton"
        Me.ConnectButton.Size = New System.Drawing.Size(104, 32)
        Me.ConnectButton.TabIndex = 5
        Me.ConnectButton.Text = "Connect"
        Me.ConnectButton.UseVisualStyleBackColor = True
        '
        'ModbusPort
        '
        Me.ModbusPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModbusPort.Location = New System.Drawing.Point(9, 114)
        Me.ModbusPort.Name = "ModbusPort"
        Me.ModbusPort.Size = New System.Drawing.Size(40, 20)
        Me.ModbusPort.TabIndex = 1
        Me.ModbusPort.Text = "502"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 184)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Modbus Register Start Address"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(153, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Modbus Slave Device Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Modbus TCP Port"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Device IP Address"
        '
        'ConnectTimer
        '
        Me.ConnectTimer.Interval = 500
        '
        'ExpandButton
        '
        Me.ExpandButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpandButton.Location = New System.Drawing.Point(703, 65)
        Me.ExpandButton.Name = "ExpandButton"
        Me.ExpandButton.Size = New System.Drawing.Size(20, 25)
        Me.ExpandButton.TabIndex = 0
        Me.ExpandButton.Text = ">"
        Me.ExpandButton.UseVisualStyleBackColor = True
        '
        'TimeoutTimer
        '
        Me.TimeoutTimer.Interval = 1000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 810)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1024, 22)
        Me.StatusStrip1.TabIndex = 9
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'btnPQCommands
        '
        Me.btnPQCommands.Enabled = False
        Me.btnPQCommands.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPQCommands.Location = New System.Drawing.Point(7, 404)
        Me.btnPQCommands.Name = "btnPQCommands"
        Me.btnPQCommands.Size = New System.Drawing.Size(270, 23)
        Me.btnPQCommands.TabIndex = 10
        Me.btnPQCommands.Text = "Device Commands"
        Me.btnPQCommands.UseVisualStyleBackColor = True
        '
        'btnRecorder
        '
        Me.btnRecorder.Enabled = False
        Me.btnRecorder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecorder.Location = New System.Drawing.Point(7, 371)
        Me.btnRecorder.Name = "btnRecorder"
        Me.btnRecorder.Size = New System.Drawing.Size(270, 23)
        Me.btnRecorder.TabIndex = 11
        Me.btnRecorder.Text = "Device Data Recorder"
        Me.btnRecorder.UseVisualStyleBackColor = True
        '
        'RecordTimer
        '
        Me.RecordTimer.Interval = 500
        '
        'ImageBtns
        '
        Me.ImageBtns.ImageStream = CType(resources.GetObject("ImageBtns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageBtns.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageBtns.Images.SetKeyName(0, "sinusoidal4.png")
        Me.ImageBtns.Images.SetKeyName(1, "help.png")
        Me.ImageBtns.Images.SetKeyName(2, "hfImpulse4.png")
        Me.ImageBtns.Images.SetKeyName(3, "hfImpulse3.png")
        Me.ImageBtns.Images.SetKeyName(4, "sinusoidal4.png")
        Me.ImageBtns.Images.SetKeyName(5, "dualPower.png")
        Me.ImageBtns.Images.SetKeyName(6, "VHarmonics.PNG")
        Me.ImageBtns.Images.SetKeyName(7, "IHarmonics.PNG")
        Me.ImageBtns.Images.SetKeyName(8, "info.png")
        '
        'btnC1
        '
        Me.btnC1.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnC1.AutoSize = True
        Me.btnC1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC1.Enabled = False
        Me.btnC1.Location = New System.Drawing.Point(331, 8)
        Me.btnC1.Margin = New System.Windows.Forms.Padding(2)
        Me.btnC1.Name = "btnC1"
        Me.btnC1.Size = New System.Drawing.Size(47, 23)
        Me.btnC1.TabIndex = 33
        Me.btnC1.Text = "Load1"
        Me.btnC1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnC1.UseVisualStyleBackColor = True
        Me.btnC1.Visible = False
        '
        'btnC2
        '
        Me.btnC2.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnC2.AutoSize = True
        Me.btnC2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC2.Enabled = False
        Me.btnC2.Location = New System.Drawing.Point(378, 8)
        Me.btnC2.Margin = New System.Windows.Forms.Padding(2)
        Me.btnC2.Name = "btnC2"
        Me.btnC2.Size = New System.Drawing.Size(47, 23)
        Me.btnC2.TabIndex = 34
        Me.btnC2.Text = "Load2"
        Me.btnC2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnC2.UseVisualStyleBackColor = True
        Me.btnC2.Visible = False
        '
        'btnC3
        '
        Me.btnC3.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnC3.AutoSize = True
        Me.btnC3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC3.Enabled = False
        Me.btnC3.Location = New System.Drawing.Point(425, 8)
        Me.btnC3.Margin = New System.Windows.Forms.Padding(2)
        Me.btnC3.Name = "btnC3"
        Me.btnC3.Size = New System.Drawing.Size(47, 23)
        Me.btnC3.TabIndex = 35
        Me.btnC3.Text = "Load3"
        Me.btnC3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnC3.UseVisualStyleBackColor = True
        Me.btnC3.Visible = False
        '
        'btnC5
        '
        Me.btnC5.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnC5.AutoSize = True
        Me.btnC5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC5.Enabled = False
        Me.btnC5.Location = New System.Drawing.Point(519, 8)
        Me.btnC5.Margin = New System.Windows.Forms.Padding(2)
        Me.btnC5.Name = "btnC5"
        Me.btnC5.Size = New System.Drawing.Size(47, 23)
        Me.btnC5.TabIndex = 37
        Me.btnC5.Text = "Load5"
        Me.btnC5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnC5.UseVisualStyleBackColor = True
        Me.btnC5.Visible = False
        '
        'btnC4
        '
        Me.btnC4.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnC4.AutoSize = True
        Me.btnC4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC4.Enabled = False
        Me.btnC4.Location = New System.Drawing.Point(472, 8)
        Me.btnC4.Margin = New System.Windows.Forms.Padding(2)
        Me.btnC4.Name = "btnC4"
        Me.btnC4.Size = New System.Drawing.Size(47, 23)
        Me.btnC4.TabIndex = 36
        Me.btnC4.Text = "Load4"
        Me.btnC4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnC4.UseVisualStyleBackColor = True
        Me.btnC4.Visible = False
        '
        'btnC9
        '
        Me.btnC9.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnC9.AutoSize = True
        Me.btnC9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC9.Enabled = False
        Me.btnC9.Location = New System.Drawing.Point(707, 8)
        Me.btnC9.Margin = New System.Windows.Forms.Padding(2)
        Me.btnC9.Name = "btnC9"
        Me.btnC9.Size = New System.Drawing.Size(47, 23)
        Me.btnC9.TabIndex = 41
        Me.btnC9.Text = "Load9"
        Me.btnC9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnC9.UseVisualStyleBackColor = True
        Me.btnC9.Visible = False
        '
        'btnC8
        '
        Me.btnC8.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnC8.AutoSize = True
        Me.btnC8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC8.Enabled = False
        Me.btnC8.Location = New System.Drawing.Point(660, 8)
        Me.btnC8.Margin = New System.Windows.Forms.Padding(2)
        Me.btnC8.Name = "btnC8"
        Me.btnC8.Size = New System.Drawing.Size(47, 23)
        Me.btnC8.TabIndex = 40
        Me.btnC8.Text = "Load8"
        Me.btnC8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnC8.UseVisualStyleBackColor = True
        Me.btnC8.Visible = False
        '
        'btnC7
        '
        Me.btnC7.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnC7.AutoSize = True
        Me.btnC7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC7.Enabled = False
        Me.btnC7.Location = New System.Drawing.Point(613, 8)
        Me.btnC7.Margin = New System.Windows.Forms.Padding(2)
        Me.btnC7.Name = "btnC7"
        Me.btnC7.Size = New System.Drawing.Size(47, 23)
        Me.btnC7.TabIndex = 39
        Me.btnC7.Text = "Load7"
        Me.btnC7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnC7.UseVisualStyleBackColor = True
        Me.btnC7.Visible = False
        '
        'btnC6
        '
        Me.btnC6.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnC6.AutoSize = True
        Me.btnC6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC6.Enabled = False
        Me.btnC6.Location = New System.Drawing.Point(566, 8)
        Me.btnC6.Margin = New System.Windows.Forms.Padding(2)
        Me.btnC6.Name = "btnC6"
        Me.btnC6.Size = New System.Drawing.Size(47, 23)
        Me.btnC6.TabIndex = 38
        Me.btnC6.Text = "Load6"
        Me.btnC6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnC6.UseVisualStyleBackColor = True
        Me.btnC6.Visible = False
        '
        'btnC14
        '
        Me.btnC14.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnC14.AutoSize = True
        Me.btnC14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC14.Enabled = False
        Me.btnC14.Location = New System.Drawing.Point(966, 8)
        Me.btnC14.Margin = New System.Windows.Forms.Padding(2)
        Me.btnC14.Name = "btnC14"
        Me.btnC14.Size = New System.Drawing.Size(53, 23)
        Me.btnC14.TabIndex = 46
        Me.btnC14.Text = "Load14"
        Me.btnC14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnC14.UseVisualStyleBackColor = True
        Me.btnC14.Visible = False
        '
        'btnC13
        '
        Me.btnC13.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnC13.AutoSize = True
        Me.btnC13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC13.Enabled = False
        Me.btnC13.Location = New System.Drawing.Point(913, 8)
        Me.btnC13.Margin = New System.Windows.Forms.Padding(2)
        Me.btnC13.Name = "btnC13"
        Me.btnC13.Size = New System.Drawing.Size(53, 23)
        Me.btnC13.TabIndex = 45
        Me.btnC13.Text = "Load13"
        Me.btnC13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnC13.UseVisualStyleBackColor = True
        Me.btnC13.Visible = False
        '
        'btnC12
        '
        Me.btnC12.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnC12.AutoSize = True
        Me.btnC12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC12.Enabled = False
        Me.btnC12.Location = New System.Drawing.Point(860, 8)
        Me.btnC12.Margin = New System.Windows.Forms.Padding(2)
        Me.btnC12.Name = "btnC12"
        Me.btnC12.Size = New System.Drawing.Size(53, 23)
        Me.btnC12.TabIndex = 44
        Me.btnC12.Text = "Load12"
        Me.btnC12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnC12.UseVisualStyleBackColor = True
        Me.btnC12.Visible = False
        '
        'btnC11
        '
        Me.btnC11.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnC11.AutoSize = True
        Me.btnC11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC11.Enabled = False
        Me.btnC11.Location = New System.Drawing.Point(807, 8)
        Me.btnC11.Margin = New System.Windows.Forms.Padding(2)
        Me.btnC11.Name = "btnC11"
        Me.btnC11.Size = New System.Drawing.Size(53, 23)
        Me.btnC11.TabIndex = 43
        Me.btnC11.Text = "Load11"
        Me.btnC11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnC11.UseVisualStyleBackColor = True
        Me.btnC11.Visible = False
        '
        'btnC10
        '
        Me.btnC10.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnC10.AutoSize = True
        Me.btnC10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC10.Enabled = False
        Me.btnC10.Location = New System.Drawing.Point(754, 8)
        Me.btnC10.Margin = New System.Windows.Forms.Padding(2)
        Me.btnC10.Name = "btnC10"
        Me.btnC10.Size = New System.Drawing.Size(53, 23)
        Me.btnC10.TabIndex = 42
        Me.btnC10.Text = "Load10"
        Me.btnC10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnC10.UseVisualStyleBackColor = True
        Me.btnC10.Visible = False
        '
        'btnPFCorrection
        '
        Me.btnPFCorrection.Enabled = False
        Me.btnPFCorrection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPFCorrection.Location = New System.Drawing.Point(7, 433)
        Me.btnPFCorrection.Name = "btnPFCorrection"
        Me.btnPFCorrection.Size = New System.Drawing.Size(270, 23)
        Me.btnPFCorrection.TabIndex = 47
        Me.btnPFCorrection.Text = "Power Factor Correction"
        Me.btnPFCorrection.UseVisualStyleBackColor = True
        Me.btnPFCorrection.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 524)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 13)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Unscaled Value 1:"
        Me.Label6.Visible = False
        '
        'uVal1
        '
        Me.uVal1.AutoSize = True
        Me.uVal1.Location = New System.Drawing.Point(110, 524)
        Me.uVal1.Name = "uVal1"
        Me.uVal1.Size = New System.Drawing.Size(13, 13)
        Me.uVal1.TabIndex = 51
        Me.uVal1.Text = "0"
        Me.uVal1.Visible = False
        '
        'btnDualPower
        '
        Me.btnDualPower.Enabled = False
        Me.btnDualPower.ImageKey = "dualPower.png"
        Me.btnDualPower.ImageList = Me.ImageBtns
        Me.btnDualPower.Location = New System.Drawing.Point(207, 2)
        Me.btnDualPower.Name = "btnDualPower"
        Me.btnDualPower.Size = New System.Drawing.Size(36, 35)
        Me.btnDualPower.TabIndex = 52
        Me.btnDualPower.UseVisualStyleBackColor = True
        '
        'btnAbout
        '
        Me.btnAbout.ImageKey = "info.png"
        Me.btnAbout.ImageList = Me.ImageBtns
        Me.btnAbout.Location = New System.Drawing.Point(287, 2)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(38, 35)
        Me.btnAbout.TabIndex = 17
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'btnIHarm
        '
        Me.btnIHarm.Enabled = False
        Me.btnIHarm.ImageKey = "IHarmonics.PNG"
        Me.btnIHarm.ImageList = Me.ImageBtns
        Me.btnIHarm.Location = New System.Drawing.Point(167, 2)
        Me.btnIHarm.Name = "btnIHarm"
        Me.btnIHarm.Size = New System.Drawing.Size(36, 35)
        Me.btnIHarm.TabIndex = 16
        Me.btnIHarm.UseVisualStyleBackColor = True
        '
        'btnVHarm
        '
        Me.btnVHarm.Enabled = False
        Me.btnVHarm.ImageKey = "VHarmonics.PNG"
        Me.btnVHarm.ImageList = Me.ImageBtns
        Me.btnVHarm.Location = New System.Drawing.Point(127, 2)
        Me.btnVHarm.Name = "btnVHarm"
        Me.btnVHarm.Size = New System.Drawing.Size(36, 35)
        Me.btnVHarm.TabIndex = 15
        Me.btnVHarm.UseVisualStyleBackColor = True
        '
        'btnHF2_9k
        '
        Me.btnHF2_9k.Enabled = False
        Me.btnHF2_9k.ImageKey = "hfImpulse4.png"
        Me.btnHF2_9k.ImageList = Me.ImageBtns
        Me.btnHF2_9k.Location = New System.Drawing.Point(47, 2)
        Me.btnHF2_9k.Name = "btnHF2_9k"
        Me.btnHF2_9k.Size = New System.Drawing.Size(36, 35)
        Me.btnHF2_9k.TabIndex = 14
        Me.btnHF2_9k.UseVisualStyleBackColor = True
        '
        'btnScope
        '
        Me.btnScope.Enabled = False
        Me.btnScope.ImageKey = "sinusoidal4.png"
        Me.btnScope.ImageList = Me.ImageBtns
        Me.btnScope.Location = New System.Drawing.Point(7, 2)
        Me.btnScope.Name = "btnScope"
        Me.btnScope.Size = New System.Drawing.Size(36, 35)
        Me.btnScope.TabIndex = 13
        Me.btnScope.Tag = "Scope"
        Me.btnScope.UseVisualStyleBackColor = True
        '
        'btnVFD
        '
        Me.btnVFD.Enabled = False
        Me.btnVFD.ImageKey = "(none)"
        Me.btnVFD.ImageList = Me.ImageBtns
        Me.btnVFD.Location = New System.Drawing.Point(247, 2)
        Me.btnVFD.Name = "btnVFD"
        Me.btnVFD.Size = New System.Drawing.Size(36, 35)
        Me.btnVFD.TabIndex = 53
        Me.btnVFD.Text = "VFD"
        Me.btnVFD.UseVisualStyleBackColor = True
        '
        'btnCustomReg
        '
        Me.btnCustomReg.Enabled = False
        Me.btnCustomReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustomReg.Location = New System.Drawing.Point(7, 477)
        Me.btnCustomReg.Name = "btnCustomReg"
        Me.btnCustomReg.Size = New System.Drawing.Size(270, 23)
        Me.btnCustomReg.TabIndex = 54
        Me.btnCustomReg.Text = "Custom Register"
        Me.btnCustomReg.UseVisualStyleBackColor = True
        Me.btnCustomReg.Visible = False
        '
        'btnHF8_150k
        '
        Me.btnHF8_150k.Enabled = False
        Me.btnHF8_150k.ImageKey = "hfImpulse3.png"
        Me.btnHF8_150k.ImageList = Me.ImageBtns
        Me.btnHF8_150k.Location = New System.Drawing.Point(87, 2)
        Me.btnHF8_150k.Name = "btnHF8_150k"
        Me.btnHF8_150k.Size = New System.Drawing.Size(36, 35)
        Me.btnHF8_150k.TabIndex = 55
        Me.btnHF8_150k.UseVisualStyleBackColor = True
        '
        'HF1minTimer
        '
        Me.HF1minTimer.Interval = 60000
        '
        'IPAddress_Clone
        '
        Me.IPAddress_Clone.AutoAdjustItemHeight = True
        Me.IPAddress_Clone.FormattingEnabled = True
        Me.IPAddress_Clone.Location = New System.Drawing.Point(7, 558)
        Me.IPAddress_Clone.Name = "IPAddress_Clone"
        Me.IPAddress_Clone.SeparatorColor = System.Drawing.Color.Black
        Me.IPAddress_Clone.SeparatorMargin = 0
        Me.IPAddress_Clone.SeparatorStyle = System.Drawing.Drawing2D.DashStyle.DashDot
        Me.IPAddress_Clone.SeparatorWidth = 4
        Me.IPAddress_Clone.Size = New System.Drawing.Size(229, 21)
        Me.IPAddress_Clone.TabIndex = 49
        Me.IPAddress_Clone.Visible = False
        '
        'bkgnProgress
        '
        '
        'Main
        '
        Me.AcceptButton = Me.ConnectButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1024, 832)
        Me.Controls.Add(Me.btnHF8_150k)
        Me.Controls.Add(Me.btnCustomReg)
        Me.Controls.Add(Me.btnVFD)
        Me.Controls.Add(Me.btnDualPower)
        Me.Controls.Add(Me.uVal1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.IPAddress_Clone)
        Me.Controls.Add(Me.btnPFCorrection)
        Me.Controls.Add(Me.btnC14)
        Me.Controls.Add(Me.btnC13)
        Me.Controls.Add(Me.btnC12)
        Me.Controls.Add(Me.btnC11)
        Me.Controls.Add(Me.btnC10)
        Me.Controls.Add(Me.btnC9)
        Me.Controls.Add(Me.btnC8)
        Me.Controls.Add(Me.btnC7)
        Me.Controls.Add(Me.btnC6)
        Me.Controls.Add(Me.btnC5)
        Me.Controls.Add(Me.btnC4)
        Me.Controls.Add(Me.btnC3)
        Me.Controls.Add(Me.btnC2)
        Me.Controls.Add(Me.btnC1)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.btnIHarm)
        Me.Controls.Add(Me.btnVHarm)
        Me.Controls.Add(Me.btnHF2_9k)
        Me.Controls.Add(Me.btnScope)
        Me.Controls.Add(Me.btnRecorder)
        Me.Controls.Add(Me.btnPQCommands)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ExpandButton)
        Me.Controls.Add(Me.NetworkGroup)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.NetworkGroup.ResumeLayout(False)
        Me.NetworkGroup.PerformLayout()
        CType(Me.SlaveDevice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RegisterStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region


End Class
