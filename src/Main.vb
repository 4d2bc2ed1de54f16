' Holds the state of the main window form: control arrays for a set of six on-screen meters,
' Modbus request state over a TcpClient socket, Shared StreamWriter fields for recorder and
' emission/harmonic output files, nominal ratings, device version parts, and the designer-created
' controls, timers and background worker. The unbounded arrays declared here stay Nothing until
' they are allocated with ReDim or assignment, so any code that indexes them must run after that
' allocation.
Option Explicit On
Option Strict On
Imports System
Imports System.Web.Script.Serialization
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Collections
Imports System.Collections.Generic
Imports System.Threading
Imports System.ComponentModel
Imports System.Net.Sockets
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms.ImageList
Imports System.Globalization
Imports System.Globalization.CultureInfo


Partial Public Class Main
    Inherits System.Windows.Forms.Form
    Public LogForm As Log
    Public ControlForm As Control
    ''' <summary>
    ''' Compile-time meter count; the per-meter arrays below are declared without bounds, so nothing
    ''' in their declarations ties their length to this value.
    ''' </summary>
    Const NumberOfMeters As Integer = 6

    'error codes
    Private Const TIMEOUT As Integer = 1
    ''' <summary>
    ''' The error codes are distinct consecutive integers from 1 to 5, so 0 is not one of them.
    ''' </summary>
    Private Const ADDERR As Integer = 2
    Private Const READERR As Integer = 3
    Private Const MODELERR As Integer = 4
    Private Const MODBUSEXCEPTION As Integer = 5

    'PQube models
    Private Const PQUBE3_BASE As Integer = 0
    ''' <summary>
    ''' The model codes run consecutively from 0 to 9, so each fits as an index into a ten-element
    ''' table.
    ''' </summary>
    Private Const PQUBE3_E As Integer = 1
    Private Const PQUBE3_V As Integer = 2
    Private Const PQUBE3_420OUT As Integer = 3
    Private Const PQUBE3_VR As Integer = 4
    Private Const PQUBE3_R As Integer = 5
    Private Const PQUBE3_LV As Integer = 6
    Private Const PQUBE3_X As Integer = 7
    Private Const PQUBE3_LVX As Integer = 8
    Private Const PQUBE_EDGE As Integer = 9

    ''' <summary>
    ''' Each of these control arrays is Nothing until allocated, and indexing one before then throws
    ''' NullReferenceException.
    ''' </summary>
    Private MeterGroup() As GroupBox
    Private VoltageGroup() As RadioButton
    Private CurrentGroup() As RadioButton
    Private PowerGroup() As RadioButton
    Private MiscGroup() As RadioButton
    Private MeterList() As ComboBox
    Private ColorPicker() As ComboBox
    Private LowerScaling() As TextBox
    Private UpperScaling() As TextBox
    Private ScalingDash() As Label
    Private ToolTips() As ToolTip
    Private ApplyScalingButton() As Button
    Private DefaultScalingButton() As Button
    Private AutoScalingButton() As Button
    Private MeterBox() As PictureBox
    Private ChannelLabel() As Label
    Private StripChart() As PictureBox
    Private SiteNameLarge As Label
    Private ConnectionStatus As Label
    Public RecordingStatus As Label
    ''' <summary>
    ''' Boolean fields start as False until assigned.
    ''' </summary>
    Private FormLoaded As Boolean
    Private ci As CultureInfo

    ''' <summary>
    ''' Because csv is Shared, every Main instance reads the same separator, while decpoint and
    ''' thoupoint below are kept per instance.
    ''' </summary>
    Public Shared csv As Char 'Windows list separator (comma on US systems)
    Public decpoint As Char  'decimal point
    Public thoupoint As Char  'thousand separator

    'Data Recorder File 
    Public DataRecorderList As ArrayList
    'Log File
    Public Log_String As ArrayList
    Public errorMsg As String

    Dim ColorTable() As System.Drawing.Color
    Public iPQubeType As Integer
    Public iPQubeModel As Integer
    ''' <summary>
    ''' Shared, so the recorder file path is one value for the whole process, not per form.
    ''' </summary>
    Public Shared DataRecordFile As String
    Public VFDMode As Integer

    'some very important settings
    Public curHUnit As Integer
    Public tempUnit As Integer

    'circuit setting
    Private NumberOfCircuits As Integer
    Private CircuitPhaseConfig() As Integer
    Private CircuitVoltagePhase() As Integer
    Private circuitsButtons() As CheckBox
    Private circuitsForms() As Form
    ''' <summary>
    ''' Each entry pairs two integers; the list is Nothing until created with New.
    ''' </summary>
    Private CircuitConfigPair As List(Of Tuple(Of Integer, Integer))

    'setting for scaling
    Public fixScale As Integer
    ''' <summary>
    ''' Decimal keeps base-10 values exact, unlike the Single fields used for nominal ratings.
    ''' </summary>
    Public noise As Decimal

    'setting for connection list
    Dim SaveConnectionInfo As Boolean
    Private ConnectionNameList As Dictionary(Of Integer, String)

    Private SettingsFileList As ArrayList
    Private UntranslatedLines As ArrayList
    Private TranslatedLines As ArrayList
    Private MissingTranslations As ArrayList
    Private TranslationPresent As Boolean

    '********** Global variables for Modbus Communications **********************

    Private TCPClient As System.Net.Sockets.TcpClient
    Private ModbusStream As NetworkStream
    ''' <summary>
    ''' The Modbus TCP header carries the transaction identifier in two bytes, so this Integer must
    ''' stay within 0 to 65535 when it is written into a request.
    ''' </summary>
    Private ModbusTransactionIdentifier As Integer
    Private ModbusNetworkLockout As Boolean
    Private ModbusResponseBuffer() As Byte
    ''' <summary>
    ''' An IAsyncResult from the Begin/End asynchronous pattern; the pending operation it tracks can
    ''' be polled through IsCompleted.
    ''' </summary>
    Private ConnectResult As IAsyncResult
    Private ReconnectFlag As Boolean
    Private showReconnectMsg As Boolean

    'used to log sent Modbus request on network (including read requests, excluding time sync requests)
    Friend LogModbusRequests As Boolean
    '***************************************************************************

    Private RegistersRead As Integer
    Private BanksRead As Integer
    Private registerOffset() As Integer

    Public ModbusTimerThread As StateModbusClass
    Private successfullyRequests As Integer

    Private hf_8_150kCounterTimer As Integer

    'These are the writer for the files
    Public Shared DRWriter As StreamWriter
    Public Shared VHWriter As StreamWriter
    Public Shared CHWriter As StreamWriter
    Public Shared HF2_9Writer As StreamWriter
    Public Shared HF8_150Writer As StreamWriter

    ''' <summary>
    ''' Single holds about seven significant digits, which is the precision available for these
    ''' nominal ratings.
    ''' </summary>
    Public Shared NominalLN As Single
    Public Shared NominalLL As Single
    Public Shared NominalCur As Single
    Public Shared NominalFreq As Single
    Public Shared NMinutes As Integer

    Private PQubeMajorVersion As Integer
    Private PQubeMinorVersion As Integer
    Private PQubeRevision As Integer
    Private PQubeBuildNumber As Integer
    Private PQubeYear As Integer
    Private PQubeMonth As Integer
    Private PQubeDay As Integer
    ''' <summary>
    ''' The version is also held as a Single alongside the separate integer parts above it.
    ''' </summary>
    Private PQubeVersion As Single

#Region "PQube Holding Registers"

    Private NumberOfRegistersPerBank() As Integer
    Public myPowerConfig As Integer
    Public isRecorderOpen As Boolean
    ''' <summary>
    ''' Until assigned, a DateTime field holds DateTime.MinValue.
    ''' </summary>
    Public startRecTime As DateTime


#End Region


    'Variables used for onscreen scaling
    Dim UnitPrefix() As Char 'Determines values to display in screen scaling
    'constants used to draw scaling lines
    Dim Seg(,) As Boolean
    Dim SegStartX() As Single
    Dim SegStartY() As Single
    Dim SegEndX() As Single
    Dim SegEndY() As Single
    Dim MeterListIndex() As Integer 'Holds index of which regsiter to map to which Meter IE)Voltage/Current/Power/Misc
    Dim MeterUpdating() As Boolean  'Used to determine if when you select a new meter, if you are still updating it
    Dim NewMeterSelected() As Boolean  'Used to determine if you select a new meter
    Dim MeterIndexToRegister() As Integer 'Holds Index of selected meter's register 
    Dim ChannelColor() As System.Drawing.Color
    Dim MeterListIndexSubSet() As Integer
    Dim MeterListGroupSelection() As Integer
    Public MasterMeterList() As MeterListRegister
    ''' <summary>
    ''' A two-dimensional history of unscaled values, kept apart from any display scaling.
    ''' </summary>
    Dim UnscaledMeterValueHistory(,) As Single
    Dim BetweenCallsPixels() As Integer

    Public ReqHarmonic As Boolean
    Public Voltage As ScopeParam
    Public Current As ScopeParam
    Private CurrentUnit As String
    Public hf2_9k As HFEmissions
    Public hf8_150k As HFEmissions
    Public voltHarm As HarmPoints
    Public currHarm As HarmPoints
    Public Dual_Power As Powers
    Public myVFDMeters As VFDMeters
    Public myEnergyCircuit() As EnergyCircuit

    ''' <summary>
    ''' A two-dimensional Decimal table, Nothing until allocated.
    ''' </summary>
    Public PFCorrectionTable(,) As Decimal


#Region "Windows Form Designer generated code "

    ''' <summary>
    ''' In the standard designer pattern this container collects non-visual components such as
    ''' timers and tooltips so they are disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' With WithEvents, assigning a new object to one of these fields detaches Handles-bound event
    ''' handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents NetworkGroup As GroupBox
    Friend WithEvents DisconnectButton As Button
    Friend WithEvents ConnectButton As Button
    Friend WithEvents ModbusPort As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    ''' <summary>
    ''' Windows.Forms timers raise Tick on the UI thread, so handlers may touch controls directly,
    ''' but a slow handler freezes the window, and a tick never overlaps another handler on that
    ''' thread.
    ''' </summary>
    Friend WithEvents ConnectTimer As System.Windows.Forms.Timer
    Friend WithEvents ConnectionProgress As ProgressBar
    Friend WithEvents IPAddress As ComboBox
    Friend WithEvents ExpandButton As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents TimeoutTimer As System.Windows.Forms.Timer
    Friend WithEvents SiteName As TextBox
    Friend WithEvents ViewControlButton As Button
    Friend WithEvents lbPQubeVersion As Label
    Friend WithEvents lbPQubeType As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents btnPQCommands As Button
    Friend WithEvents btnRecorder As Button
    Friend WithEvents RecordTimer As System.Windows.Forms.Timer
    Friend WithEvents btnScope As Button
    Friend WithEvents ImageBtns As System.Windows.Forms.ImageList
    Friend WithEvents btnHF2_9k As Button
    Friend WithEvents btnIHarm As Button
    Friend WithEvents btnVHarm As Button
    Friend WithEvents btnAbout As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnC1 As CheckBox
    Friend WithEvents btnC2 As CheckBox
    Friend WithEvents btnC3 As CheckBox
    Friend WithEvents btnC5 As CheckBox
    Friend WithEvents btnC4 As CheckBox
    Friend WithEvents btnC9 As CheckBox
    Friend WithEvents btnC8 As CheckBox
    Friend WithEvents btnC7 As CheckBox
    Friend WithEvents btnC6 As CheckBox
    Friend WithEvents btnC14 As CheckBox
    Friend WithEvents btnC13 As CheckBox
    Friend WithEvents btnC12 As CheckBox
    Friend WithEvents btnC11 As CheckBox
    Friend WithEvents btnC10 As CheckBox
    Friend WithEvents RegisterStart As NumericUpDown
    Friend WithEvents SlaveDevice As NumericUpDown
    Friend WithEvents btnPFCorrection As Button
    Friend WithEvents IPAddress_Clone As myComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents uVal1 As Label
    Friend WithEvents btnDualPower As Button
    Friend WithEvents btnVFD As Button
    Friend WithEvents btnCustomReg As Button
    Friend WithEvents btnHF8_150k As Button
    Friend WithEvents HF1minTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' BackgroundWorker runs DoWork on a thread-pool thread, where controls must not be touched;
    ''' ProgressChanged and RunWorkerCompleted are raised back on the thread that started it, and
    ''' ReportProgress throws unless WorkerReportsProgress is True.
    ''' </summary>
    Friend WithEvents bkgnProgress As System.ComponentModel.BackgroundWorker

#End Region

End Class
