Imports Project1

''' <summary>The probe's jobs, through Form1 as Main joins it, with the simulated probe of stubs/ETSProbe.</summary>
Public Class ProbeTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets its own window,
    ''' which Dispose closes again.
    ''' </summary>
    Private ReadOnly window As New Form1

    Public Sub New()
        ' Form1.DefInstance points at this window, so anything that reaches the form through
        ' DefInstance gets the same window the test clicks and reads. Pump(50) then lets the newly
        ' shown window handle its first messages.
        Form1.DefInstance = window
        window.Show()
        Pump(50)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' "STOP" on the button means a probe is running. Clicking it stops the probe and sets the
        ' text back to "Start", as the stop test checks, so no probe carries over into the next
        ' test.
        If window.CmdCreateProbe.Text = "STOP" Then window.CmdCreateProbe.PerformClick()
        window.Dispose()
    End Sub

    ''' <summary>A label's text as the window shows it: the driver's string ends at its NUL.</summary>
    Private Shared Function Shown(ByVal label As Label) As String
        ' The driver's string is cut at its first NUL: "HI-Any" followed by NUL and padding gives
        ' "HI-Any". Text with no NUL comes back whole.
        Return label.Text.Split(ChrW(0))(0)
    End Function

    Private Sub Start(Optional ByVal connection As String = "Simulated")
        window.CmbCommType.Text = connection
        window.CmdCreateProbe.PerformClick()
    End Sub

    Private Function Readings() As String
        ' Fields are read in the order 3, 0, 1, 2 and joined with single spaces. Four empty fields
        ' therefore give three spaces, which is the "   " the stop test expects.
        Return String.Join(" ", window.LabField(3).Text, window.LabField(0).Text, window.LabField(1).Text, window.LabField(2).Text)
    End Function

    Private Sub ClearReadings()
        ' The loop index is a Short because that is the index type of the label array.
        For index As Short = 0 To 3
            window.LabField(index).Text = ""
        Next
    End Sub

    <Fact>
    Public Sub StartShowsTheProbe()
        Start()
        Assert.Equal("HI-Any|2007-01-15|1.00|V/m|87%|23 C|STOP|Ready|Green",
                     String.Join("|", Shown(window.ID(0)), Shown(window.ID(2)), Shown(window.ID(3)), Shown(window.LabUnits),
                                 window.LabBattery.Text, window.LabTemperature.Text, window.CmdCreateProbe.Text,
                                 window.LabReady.Text, window.LabReady.BackColor.Name))
        Assert.StartsWith("SIM-", Shown(window.ID(1)))
    End Sub

    <Fact>
    Public Sub ReadsTheFieldContinuously()
        Start()
        ' 2300 ms is long enough for the sample-rate timer to tick once, as TimerTests shows, so
        ' LabSampleRate holds a number by then.
        Pump(2300)
        Assert.Equal("13.000 3.000 4.000 12.000", Readings())
        Assert.InRange(CInt(window.LabSampleRate.Text), 1, 10)
        ' Emptying the fields and seeing them filled again within 300 ms shows that reading goes
        ' on and did not happen only once.
        ClearReadings()
        Pump(300)
        Assert.Equal("13.000 3.000 4.000 12.000", Readings())
    End Sub

    <Fact>
    Public Sub ReadsTemperatureAndBatteryOnceThenGoesOnReading()
        Start()
        Pump(300)
        window.LabTemperature.Text = ""
        window.LabBattery.Text = ""
        window.CmdReadTemp.PerformClick()
        Pump(150)
        Assert.Equal("23 C", window.LabTemperature.Text)
        ' Battery stays empty after the temperature command, so each button runs only its own
        ' read.
        Assert.Equal("", window.LabBattery.Text)
        window.CmdReadBattery.PerformClick()
        Pump(150)
        Assert.Equal("87%", window.LabBattery.Text)
        ClearReadings()
        Pump(300)
        Assert.Equal("13.000 3.000 4.000 12.000", Readings())
    End Sub

    <Fact>
    Public Sub ZeroTakesThePresentFieldAsZero()
        Start()
        Pump(300)
        window.CmdZero.PerformClick()
        Pump(300)
        Assert.Equal("0.000 0.000 0.000 0.000", Readings())
    End Sub

    <Fact>
    Public Sub ChangesUnits()
        Start()
        window.cmbUnits.Text = "Unit 2"
        Pump(300)
        Assert.Equal("mW/cm2", Shown(window.LabUnits))
        Assert.Equal("0.045 0.002 0.004 0.038", Readings())
        window.cmbUnits.Text = "Unit 3"
        Pump(300)
        Assert.Equal("W/m2", Shown(window.LabUnits))
        Assert.Equal("0.448 0.024 0.042 0.382", Readings())
    End Sub

    <Fact>
    Public Sub SetsEveryRange()
        Start()
        For Each range In {"Range 1", "Range 2", "Range 3", "Range 4", "Range 5", "Auto"}
            window.cmbRange.Text = range
            Pump(150)
        Next
        Assert.Empty(window.LstErrors.Items)
        Assert.Equal("OK", window.LabStatus.Text)
        Assert.Equal("13.000 3.000 4.000 12.000", Readings())
    End Sub

    <Fact>
    Public Sub StopRemovesTheProbeAndStartWorksAgain()
        Start()
        Pump(300)
        window.CmdCreateProbe.PerformClick()
        Assert.Equal("Start", window.CmdCreateProbe.Text)
        ' After STOP, a direct read on GLBhandle fails. Together with the empty fields at 163,
        ' this shows the probe is gone and reading has stopped.
        Assert.NotEqual(PSF_OK, ETS_ReadFieldSynchronous(GLBhandle, 0, 0, 0, 0))
        ClearReadings()
        Pump(300)
        Assert.Equal("   ", Readings())
        Start()
        Pump(300)
        Assert.Equal("STOP", window.CmdCreateProbe.Text)
        Assert.Equal("13.000 3.000 4.000 12.000", Readings())
    End Sub

    <Fact>
    Public Sub ShowsErrorsThenClearsTheStatus()
        Start("Com1")
        Assert.Equal("No probe answers on this connection", Shown(window.LabStatus))
        Assert.Equal(Drawing.Color.FromArgb(192, 0, 0).ToArgb(), window.LabStatus.ForeColor.ToArgb())
        Assert.Equal("Error|Red|Start", String.Join("|", window.LabReady.Text, window.LabReady.BackColor.Name, window.CmdCreateProbe.Text))
        ' The clear-message timer has time to fire and put "OK" back in the status.
        Pump(3300)
        Assert.Equal("OK", window.LabStatus.Text)

        window.CmbFamily.Text = "HI-9999"
        Start()
        ' Errors pile up in LstErrors in the order they happen: the failed connection first, then
        ' the unknown family.
        Assert.Equal({"No probe answers on this connection", "Unknown probe family"},
                     window.LstErrors.Items.Cast(Of String).Select(Function(item) item.Split(ChrW(0))(0)))
    End Sub

    <Fact>
    Public Sub LosingTheProbeShowsNoProbe()
        Start()
        Pump(300)
        ' The probe is removed behind the form's back, so the next read fails on the handle. Field
        ' 3 then shows "No Probe" and the other three fields stay empty.
        ETS_RemoveProbe(GLBhandle)
        Pump(300)
        Assert.Equal("No Probe   ", Readings())
        Assert.Equal("Invalid probe handle", Shown(window.LabStatus))
    End Sub

    <Fact>
    Public Sub ASecondCommandBeforeTheTickReplacesTheFirst()
        Start()
        Pump(300)
        window.LabTemperature.Text = ""
        window.CmdReadTemp.PerformClick()
        window.CmdZero.PerformClick()
        Pump(300)
        ' Temperature stays empty while zero took effect, so the second click replaced the first
        ' before the command timer ran.
        Assert.Equal("", window.LabTemperature.Text)
        Assert.Equal("0.000 0.000 0.000 0.000", Readings())
    End Sub
End Class
