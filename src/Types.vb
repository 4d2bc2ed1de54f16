' Structures, enums and constants shared by Main and the display windows.

Public Module Constants
    Public Const FIVE_PIXELS As Integer = 5
    Public Const READ_HOLDING_REGISTER As Integer = 0
    Public Const PHASE_A As Integer = 0
    Public Const PHASE_B As Integer = 1
    Public Const PHASE_C As Integer = 2
    ''' <summary>
    ''' The number of samples per phase in a ScopeParam's MagPoints. Scope draws 32 points per
    ''' trace, so three phases need 96 values.
    ''' </summary>
    Public Const CURV_POINTS_PER_CYCLE As Integer = 32
    ''' <summary>
    ''' Turns the harmonic window's interval in seconds into Timer milliseconds, so 5 s gives 5000.
    ''' </summary>
    Public Const MS_PER_SEC As Integer = 1000
    Public Const PHASES_3 As Integer = 3
    Public Const PHASES_4 As Integer = 4
End Module

Public Enum PQubeTypes
    PQube1 = 0
    PQube3 = 1
End Enum

Public Enum PQubeModels
    PQube3_3P2W_M = 10
End Enum

Public Enum PQube2Configuration
    PQube1P2W = 0
    PQube1P3W = 1
    PQube3P2W = 2
    PQube3P3W = 3
    PQube3P4W = 4
    PQube1P1P3W = 5
End Enum

Public Enum PQube3Configuration
    PQube3_1P2W = 0
    PQube3_1P3W = 1
    PQube3_3P2W = 2
    PQube3_3P3W = 3
    PQube3_3P4W = 4
End Enum

Public Enum PhaseLabelConfig
    N_A = -1
End Enum

''' <summary>Index into the 17-entry prefix tables (y … Y); 8 is no prefix.</summary>
Public Enum PowerPrefix
    ''' <summary>
    ''' 8 is the middle of indexes 0 to 16, leaving eight prefixes below it and eight above.
    ''' </summary>
    PREFIX_NONE = 8
End Enum

' Beside Main's TIMEOUT, READERR and MODBUSEXCEPTION codes (1 to 5).
Public Enum ModbusError
    ModbusOutOfRangeException = 6
    ModbusInitError = 7
    ModbusInitAbort = 8
    ModbusUserConfig = 9
End Enum

''' <summary>
''' Scope reads this from Main.Voltage and Main.Current. RMS, Labels, VectorMag and VectorAng are
''' indexed by phase 0 to 2.
''' </summary>
Public Structure ScopeParam
    Public MagPoints() As Decimal
    Public RMS() As Decimal
    Public Labels() As String
    ''' <summary>
    ''' Units is put straight after the numbers, so any separating space must be part of the string.
    ''' Scope trims it only for the scale text.
    ''' </summary>
    Public Units As String
    Public Prefix As String
    ''' <summary>
    ''' The full-height value of the scope's scale. Every sample is divided by it, so it must not be
    ''' zero.
    ''' </summary>
    Public PeakValue As Decimal
    Public Nominal As Decimal
    Public VectorMag() As Decimal
    Public VectorAng() As Decimal
End Structure

Public Structure HFEmissions
    Public Bins() As Decimal
    Public Counts() As Decimal
    ''' <summary>
    ''' Ready-made text such as "0.80V @ 2.80kHz (L2-E)". The emission windows show it after "Max:
    ''' ".
    ''' </summary>
    Public maxVals As String
End Structure

''' <summary>
''' Bins and Counts feed the harmonic chart. Counts holds 50 values per phase for three phases, 150
''' in all.
''' </summary>
Public Structure HarmPoints
    Public Bins() As Decimal
    Public Counts() As Decimal
    Public prefix As String
    ''' <summary>
    ''' The unit is shown after "Units: " unchanged, so a leading space as in " V" appears as a
    ''' double space.
    ''' </summary>
    Public unit As String
    Public maxValue As Decimal
End Structure

Public Structure Powers
    Public myPowers() As Decimal
    Public myVoltages() As Decimal
    Public myCurrents() As Decimal
End Structure

Public Structure VFDMeters
    Public Average() As Decimal
    Public Amplitude() As Decimal
    Public Ripple() As Decimal
End Structure

Public Structure EnergyCircuit
    Public NetWh, NetVAh, NetVARh, GenWh, ConWh, GenVARh, ConVARh As Decimal
    Public W, VA, VAR, PF As Decimal
    Public Currents() As Decimal
    Public Voltages() As Decimal
    Public Current_Names() As String
    Public Voltage_Names() As String
    Public Peaks() As Decimal
End Structure

Public Structure MeterListRegister
    Public Name As String
    Public MeterNumber As Integer
End Structure
