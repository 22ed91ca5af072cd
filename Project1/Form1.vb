Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class Form1
    Inherits System.Windows.Forms.Form
    <STAThread()> Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1)
    End Sub
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As Form1
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As Form1
        Get
            ' A disposed form is replaced by a new one, so callers always get a live instance.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' This flag tells the constructor that the getter is creating the instance, so New
                ' registers that object as the default.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Form1
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Form1)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    '************************************************************************
    'NOTE: ANY COMMENTS BEGINNING WITH "'!"
    'ARE PLACED INTO THE HTML ACCOMPANING THE HELP FILES.
    '********************************************************************************************************


    Dim SampleCnt As Short
    ''' <summary>
    ''' Pending command for the next TimerCommandProbe tick. READ_FIELD means continuous field
    ''' reading; the others run once and then fall back to READ_FIELD. A second click before the
    ''' tick replaces the first.
    ''' </summary>
    Dim Operation As Short 'What probe should be doing in next loop
    Dim GLBRange As Integer
    Dim GLBUnits As Integer

    Dim ProbeRun As Boolean 'If probe has been initialized it equals true

    Private Sub cmbRange_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRange.SelectedIndexChanged

        ' Index 0 is "Auto" and indexes 1 to 5 are Range 1 to Range 5, passed to the DLL
        ' unchanged.
        GLBRange = cmbRange.SelectedIndex
        Operation = SET_RANGE 'Set Range


    End Sub

    Private Sub cmbUnits_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbUnits.SelectedIndexChanged

        ' Unit 1 therefore sends 1 and Unit 3 sends 3.
        GLBUnits = cmbUnits.SelectedIndex + 1 'Units in Dll are 1,2,and 3 not 0,1,2
        Operation = SET_UNITS 'Set Units


    End Sub

    Private Sub CmdReadBattery_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdReadBattery.Click

        Operation = READ_BATTERY 'Read Battery
    End Sub

    Private Sub CmdReadTemp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdReadTemp.Click

        Operation = READ_TEMPERATURE 'ReadTemp

    End Sub

    Private Sub CmdZero_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdZero.Click

        Operation = ZERO_PROBE 'Zero Probe
    End Sub


    Private Sub CmdCreateProbe_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdCreateProbe.Click

        Dim Name As String
        Dim CommType As String
        Dim FamilyType As String
        Dim Buffer As String

        'Initialization Probe
        If ProbeRun Then
            ' The timer is stopped before the probe is removed so that no tick uses GLBhandle
            ' during or after removal.
            TimerCommandProbe.Enabled = False
            GLBStatus = ETS_RemoveProbe(GLBhandle)
            ProbeRun = False
            CmdCreateProbe.Text = "Start"
            SystemBusy(False)
        Else
            ' The identity fields and the battery and temperature readings are fetched before the
            ' timer is enabled, so these calls never share the handle with a tick.
            SystemBusy(True)
            DefInstance.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Name = "Probe1"
            CommType = CmbCommType.Text
            FamilyType = CmbFamily.Text
            GLBStatus = ETS_CreateProbe(Name, GLBhandle, CommType, FamilyType)

            If GLBStatus = PSF_OK Then
                'Get model
                Buffer = New String(Chr(PLACEHOLDER), BufSize)
                ETS_Model(GLBhandle, Buffer, BufSize)
                ID.Item(0).Text = Buffer
                'Get S/N
                Buffer = New String(Chr(PLACEHOLDER), BufSize)
                ETS_SerialNumber(GLBhandle, Buffer, BufSize)
                ID.Item(1).Text = Buffer
                'Get Calibration Date
                Buffer = New String(Chr(PLACEHOLDER), BufSize)
                ETS_CalibrationDate(GLBhandle, Buffer, BufSize)
                ID.Item(2).Text = Buffer
                'Get firmware
                Buffer = New String(Chr(PLACEHOLDER), BufSize)
                ETS_Firmware(GLBhandle, Buffer, BufSize)
                ID.Item(3).Text = Buffer
                'Get Units
                Buffer = New String(Chr(PLACEHOLDER), BufSize)
                ETS_GetUnitsString(GLBhandle, Buffer, BufSize)
                LabUnits.Text = Buffer


                ' The handler is still running on the UI thread, so the labels are repainted now
                ' rather than after the whole start sequence.
                ID.Item(0).Refresh()
                ID.Item(1).Refresh()
                ID.Item(2).Refresh()
                ID.Item(3).Refresh()


                ReadBatterySync()
                ReadTemperatureSync()

                TimerCommandProbe.Enabled = True
                CmdCreateProbe.Text = "STOP"
                ProbeRun = True
                SystemBusy(False)
            Else
                DisplayError()
            End If
            ' Runs on both success and failure, so the wait cursor never stays after a failed
            ' start.
            DefInstance.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' For the two DropDownList combos, setting Text selects the matching item and raises their
        ' SelectedIndexChanged handlers. This leaves Operation at SET_UNITS, so the first tick after Start
        ' sets the units before field reading begins.
        CmbCommType.Text = "Com1"
        CmbFamily.Text = "HI-Any"
        cmbRange.Text = "Auto"
        cmbUnits.Text = "Unit 1" 'Units start at 1 in dll first unit is Volts/m

    End Sub

    Public Sub ReadTemperatureSync()
        Dim Temp As Short
        SystemBusy(True)
        GLBStatus = ETS_ReadTemperatureSynchronous(GLBhandle, Temp)
        If GLBStatus = PSF_OK Then
            LabTemperature.Text = CStr(Temp) & " C"
            SystemBusy(False)

        Else
            DisplayError()
        End If
    End Sub

    Public Sub ReadBatterySync()
        Dim Bat As Short
        SystemBusy(True)
        GLBStatus = ETS_ReadBatterySynchronous(GLBhandle, Bat)
        If GLBStatus = PSF_OK Then
            LabBattery.Text = CStr(Bat) & "%"
            SystemBusy(False)

        Else
            DisplayError()
        End If
    End Sub

    Public Sub DisplayError()
        ' OLE colours are stored blue-green-red, so &HC0 is red 192.
        LabStatus.ForeColor = System.Drawing.ColorTranslator.FromOle(&HC0&)


        '!*******************************************************************************
        '!
        '!      Sub DisplayError
        '!
        '!      Purpose:        To get the error message from the DLL and display it
        '!                      on the Probe status window and in the ErrorLog
        '!
        '!*******************************************************************************
        Dim errstring As String
        errstring = New String(Chr(PLACEHOLDER), BufSize)

        ETS_GetErrorDescription(GLBStatus, errstring, BufSize)
        ' Starts the timer that puts the status back to "OK". Every error restarts it.
        TimerClearMsg.Enabled = True
        LabStatus.Text = errstring
        LstErrors.Items.Add(errstring)
        LabReady.Text = "Error"
        LabReady.BackColor = System.Drawing.Color.Red
    End Sub

    Public Sub SystemBusy(ByRef flag As Boolean)
        '!*********************************************************************
        '!
        '!      Sub SystemBusy
        '!
        '!      Purpose:                To set the system status label to
        '!                              "BUSY" or "READY".  This is updated
        '!                              when the probe is communicating and
        '!                              it has not board ID.
        '!
        '!*********************************************************************

        If flag = True Then
            LabReady.Text = "Busy"
            LabReady.BackColor = System.Drawing.Color.Yellow
        Else
            LabReady.Text = "Ready"
            LabReady.BackColor = System.Drawing.Color.Green
        End If
        ' Forces a repaint, because the synchronous probe calls that follow hold the UI thread
        ' before any paint message is handled.
        LabReady.Refresh()

    End Sub

    Public Sub ReadFieldSync()
        '!*********************************************************************
        '!
        '!      Sub ReadFieldSync
        '!
        '!      Purpose:        To get the X , Y , Z, Magnitude, and
        '!                      Average Frequency (if available)
        '!
        '!*********************************************************************
        Dim X As Single
        Dim Y As Single
        Dim Magnitude As Single
        Dim Z As Single


        ' The DLL fills these in the order X, Y, Z, Magnitude. LabField indexes 0 to 3 below
        ' follow that same order.
        GLBStatus = ETS_ReadFieldSynchronous(GLBhandle, X, Y, Z, Magnitude)


        'test to see if there was an error
        If GLBStatus = PSF_OK Then
            ' Counts only successful reads, so the rate shown by TimerSampleRate excludes failed
            ' polls.
            SampleCnt = SampleCnt + 1

            LabField(0).Text = VB6.Format(X, "0.000") 'X
            LabField(1).Text = VB6.Format(Y, "0.000") 'Y
            LabField(2).Text = VB6.Format(Z, "0.000")   'Z
            LabField(3).Text = VB6.Format(Magnitude, "0.000") 'Mag

        Else
            LabField(0).Text = ""
            LabField(1).Text = ""
            LabField(2).Text = ""
            LabField(3).Text = "No Probe"

        End If
        LabField(0).Refresh()
        LabField(1).Refresh()
        LabField(2).Refresh()
        LabField(3).Refresh()


    End Sub

    Public Sub SetUnits()
        Dim buffer As String
        GLBStatus = ETS_SetUnits(GLBhandle, GLBUnits)

        'get new units
        buffer = New String(Chr(PLACEHOLDER), BufSize)
        ETS_GetUnitsString(GLBhandle, buffer, BufSize)
        LabUnits.Text = buffer
        LabUnits.Refresh()
    End Sub

    Public Sub SetRange()
        GLBStatus = ETS_SetRange(GLBhandle, GLBRange)

        '!This just tells the Dll to change ranges doesn't need anything returned
    End Sub

    Private Sub TimerClearMsg_Timer(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerClearMsg.Timer
        LabStatus.Text = "OK"
        LabStatus.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0&)
        ' Disabling itself makes this a single shot after each error.
        TimerClearMsg.Enabled = False

    End Sub

    Private Sub TimerCommandProbe_Timer(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerCommandProbe.Timer

        'Does different commands from the probe.

        ' Cleared first so that only a status set during this tick gets reported below.
        GLBStatus = PSF_OK
        SystemBusy(True)

        Select Case Operation
            Case READ_FIELD 'Read Gauss Probe
                ReadFieldSync()
            Case READ_TEMPERATURE 'Read Temperature
                ReadTemperatureSync()
                Operation = READ_FIELD
                Exit Sub 'ReadTemperatureSync reports its own error and status
            Case READ_BATTERY 'Read Batt.
                ReadBatterySync()
                Operation = READ_FIELD
                Exit Sub 'ReadBatterySync reports its own error and status
            Case ZERO_PROBE 'Zero
                GLBStatus = ETS_ZeroProbe(GLBhandle)
                Operation = READ_FIELD
            Case SET_RANGE 'Set Range
                GLBStatus = ETS_SetRange(GLBhandle, GLBRange)
                Operation = READ_FIELD
            Case SET_UNITS 'Set Units
                SetUnits()
                Operation = READ_FIELD
        End Select

        If GLBStatus <> PSF_OK Then 'If an error occurred report it
            DisplayError()
        Else
            SystemBusy(False)
        End If
    End Sub
    Private Sub TimerSampleRate_Timer(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerSampleRate.Timer
        'Every two seconds this routine determines the sample rate
        SampleCnt = SampleCnt / 2
        LabSampleRate.Text = CStr(SampleCnt)
        SampleCnt = 0

    End Sub
End Class
