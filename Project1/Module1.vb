' Declares the shared constants, a global handle and status, and the Declare bindings to
' ETSProbe.dll that other code uses to drive a field probe. ETS_CreateProbe writes a handle into
' its ByRef argument, and every probe call except ETS_Version takes that handle. Field,
' temperature and battery can be read in two ways: the Synchronous calls fill their ByRef outputs
' directly, while the Initiate calls take only the handle, so their values must be fetched through
' ETS_Field, ETS_TemperatureC or ETS_Battery.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Module Module1

	Public Const BufSize As Short = 1024
	Public Const PLACEHOLDER As Short = 2

	''' <summary>
	''' Integer matches the ByRef handle type of ETS_CreateProbe, so this variable can receive the
	''' handle directly.
	''' </summary>
	Public GLBhandle As Integer

	''' <summary>
	''' Short matches the return type of the ETS functions, so any of their results can be stored
	''' here.
	''' </summary>
	Public GLBStatus As Short 'declare global variable

	''' <summary>
	''' Values 0 to 5 across these constants are distinct, so each names a different operation.
	''' </summary>
	Public Const READ_FIELD As Short = 0
	Public Const READ_TEMPERATURE As Short = 1
	Public Const READ_BATTERY As Short = 2

	Public Const ZERO_PROBE As Short = 3

	Public Const SET_RANGE As Short = 4
	Public Const SET_UNITS As Short = 5

	''' <summary>
	''' Compare a returned Short status against this value.
	''' </summary>
	Public Const PSF_OK As Short = 0

	''' <summary>
	''' The handle is written back by the DLL, so it is only valid when the returned status is
	''' checked first.
	''' </summary>
	Public Declare Function ETS_CreateProbe Lib "ETSProbe.dll" (ByVal probeName As String, ByRef handle As Integer, ByVal CommSetting As String, ByVal pFamily As String) As Short
	Public Declare Function ETS_RemoveProbe Lib "ETSProbe.dll" (ByVal handle As Integer) As Short

	''' <summary>
	''' All four Singles are ByRef outputs, so pass variables, not expressions, or the results are
	''' lost.
	''' </summary>
	Public Declare Function ETS_ReadFieldSynchronous Lib "ETSProbe.dll" (ByVal handle As Integer, ByRef xfld As Single, ByRef yfld As Single, ByRef zfld As Single, ByRef XYZfld As Single) As Short
	Public Declare Function ETS_ReadBatterySynchronous Lib "ETSProbe.dll" (ByVal handle As Integer, ByRef battery As Short) As Short
	Public Declare Function ETS_ReadTemperatureSynchronous Lib "ETSProbe.dll" (ByVal handle As Integer, ByRef temp As Short) As Short

	Public Declare Function ETS_InitiateReadField Lib "ETSProbe.dll" (ByVal handle As Integer) As Short
	Public Declare Function ETS_InitiateReadTemperature Lib "ETSProbe.dll" (ByVal handle As Integer) As Short
	Public Declare Function ETS_InitiateReadBattery Lib "ETSProbe.dll" (ByVal handle As Integer) As Short

	''' <summary>
	''' Takes only the handle, so it applies to whichever Initiate call was last issued on that
	''' probe.
	''' </summary>
	Public Declare Function ETS_IsOperationComplete Lib "ETSProbe.dll" (ByVal handle As Integer) As Short

	Public Declare Function ETS_Field Lib "ETSProbe.dll" (ByVal handle As Integer, ByRef xfld As Single, ByRef yfld As Single, ByRef zfld As Single, ByRef cfld As Single) As Short
	Public Declare Function ETS_TemperatureC Lib "ETSProbe.dll" (ByVal handle As Integer, ByRef temperature As Short) As Short
	''' <summary>
	''' Alias makes the VB name ETS_Battery call the DLL export named Battery.
	''' </summary>
	Public Declare Function ETS_Battery Lib "ETSProbe.dll" Alias "Battery" (ByVal handle As Integer, ByRef batt As Short) As Short
	Public Declare Function ETS_CombinedField Lib "ETSProbe.dll" Alias "CombinedField" (ByVal handle As Integer, ByRef volts As Single) As Short

	''' <summary>
	''' The native code writes into str, so pass a string already at least cnt characters
	''' long, e.g. Space(BufSize) with cnt = BufSize. Declare passes strings as ANSI. The same
	''' applies to every str/cnt pair.
	''' </summary>
	Public Declare Sub ETS_Model Lib "ETSProbe.dll" (ByVal handle As Integer, ByVal str As String, ByVal cnt As Short)

	Public Declare Sub ETS_SerialNumber Lib "ETSProbe.dll" (ByVal handle As Integer, ByVal str As String, ByVal cnt As Short)
	Public Declare Sub ETS_CalibrationDate Lib "ETSProbe.dll" (ByVal handle As Integer, ByVal str As String, ByVal cnt As Short)
	Public Declare Sub ETS_Firmware Lib "ETSProbe.dll" (ByVal handle As Integer, ByVal str As String, ByVal cnt As Short)

	Public Declare Function ETS_ProbeName Lib "ETSProbe.dll" (ByVal handle As Integer, ByVal str As String, ByVal cnt As Short) As Short 'gets the type of probe-it's not stored in the probe

	''' <summary>
	''' Integer is 32 bits in VB.NET, unlike the Short buffer counts.
	''' </summary>
	Public Declare Function ETS_SetRange Lib "ETSProbe.dll" (ByVal handle As Integer, ByVal range As Integer) As Short 'only for dual-range probes
	Public Declare Function ETS_SetUnits Lib "ETSProbe.dll" (ByVal handle As Integer, ByVal unit As Integer) As Short
	Public Declare Function ETS_GetUnitsString Lib "ETSProbe.dll" (ByVal handle As Integer, ByVal str As String, ByVal cnt As Short) As Short

	Public Declare Sub ETS_GetErrorDescription Lib "ETSProbe.dll" (ByVal handle As Integer, ByVal str As String, ByVal cnt As Short)

	Public Declare Function ETS_ZeroProbe Lib "ETSProbe.dll" (ByVal handle As Integer) As Short 'zero's any set offsets

	Public Declare Function ETS_LaserCurrent Lib "ETSProbe.dll" Alias "LaserCurrent" (ByVal handle As Integer, ByRef current As Single) As Short 'provides information for diagnostics
	Public Declare Function ETS_LaserTemperature Lib "ETSProbe.dll" Alias "LaserTemperature" (ByVal handle As Integer, ByRef current As Single) As Short 'provides information for diagnostics
	Public Declare Function ETS_SupplyVoltage Lib "ETSProbe.dll" Alias "SupplyVoltage" (ByVal handle As Integer, ByRef volts As Single) As Short 'provides information for diagnostics

	''' <summary>
	''' The only call without a handle, so it can be used before any probe is created.
	''' </summary>
	Public Declare Function ETS_Version Lib "ETSProbe.dll" (ByVal str As String, ByVal cnt As Short) As Short
End Module
