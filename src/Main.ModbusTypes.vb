' Holds the Modbus types nested in the Main form: a shared state object for timer-driven polling,
' and a value-type record for one named register with its display range, rounding and version
' needs. The constructor sets every register field in one call.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As a class, the timer callback and the code that created it share one instance, so changes
    ''' to the cancel, pause and counter fields are seen by both.
    ''' </summary>
    Public Class StateModbusClass
        'Used for timer based polling
        Public SomeValue As Integer
        Public TimerReference As System.Threading.Timer
        Public TimerCanceled As Boolean
        Public TimerPause As Boolean
        Public TransactionID As Integer
        Public ReadErrCounter As Integer
    End Class

    ''' <summary>
    ''' Assignment copies a Structure, so editing a copy taken from a list leaves the stored entry
    ''' unchanged.
    ''' </summary>
    Public Structure ModbusNameRegister
        ''' <summary>
        ''' InitRndType goes to RoundType and InitRound to Rounding, so positional calls must follow
        ''' this parameter order.
        ''' </summary>
        Public Sub New(ByVal InitName As String, ByVal InitRegister As UInt32, ByVal InitFloat As Boolean, ByVal InitMeter As Boolean,
                      ByVal InitMin As Single, ByVal InitMax As Single, ByVal InitMultType As Integer, ByVal InitRndType As Integer, ByVal InitRound As Integer,
                      ByVal RequiredVersion As Single, ByVal InitPQubeType As Integer, ByVal InitUnits As String, ByVal InitRevision As Integer, ByVal InitMeterlistNumber As Integer, ByVal InitModelType As Integer, Optional ByVal InitPQEdge As Boolean = False)

            Name = InitName
            Register = InitRegister
            Float = InitFloat
            ShowMeter = InitMeter
            ' The present range starts at zero; only the Default fields take the supplied limits.
            PresentMin = 0
            PresentMax = 0
            DefaultMin = InitMin
            DefaultMax = InitMax
            MultiplierType = InitMultType
            RoundType = InitRndType
            Rounding = InitRound
            MinimumVersion = RequiredVersion
            PQubeType = InitPQubeType
            Units = InitUnits
            PQubeRevision = InitRevision
            MeterlistNumber = InitMeterlistNumber
            ModelType = InitModelType
            isPQEdge = InitPQEdge
        End Sub

        Public Name As String
        Public Register As UInt32
        Public Float As Boolean
        Public ShowMeter As Boolean
        Public PresentMin As Single
        Public PresentMax As Single
        Public DefaultMin As Single
        Public DefaultMax As Single
        Public MultiplierType As Integer
        Public Rounding As Integer
        Public RoundType As Integer
        Public MinimumVersion As Single
        Public PQubeType As Integer
        Public Units As String
        Public PQubeRevision As Integer
        Public MeterlistNumber As Integer
        Public ModelType As Integer ' 1 = P3-170, 2 = P4-500, 3 = HFI, 4 = PowerQ3-400 (Small), 5 = P6 (3-500) PQ-ACDC, 6 = P7 Big Cable
        Public isPQEdge As Boolean
    End Structure
End Class
