Imports AxHIRESTIMERLib

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' These tests show forms and hook Application-wide events, so the assembly attribute above runs
''' all tests one at a time.
''' </summary>
Public Class TimerTests
    <Fact>
    Public Sub ProgramStartsWithItsDefaults()
        Dim shown As String = Nothing
        Dim failure As Exception = Nothing
        ' Runs once the message loop is idle. It reads the defaults from the first open form, then
        ' closes that form.
        Dim onIdle As EventHandler =
            Sub(sender, e)
                Dim window = CType(Application.OpenForms(0), Project1.Form1)
                shown = String.Join("|", window.CmbCommType.Text, window.CmbFamily.Text, window.cmbRange.Text,
                                    window.cmbUnits.Text, window.LabReady.Text, window.LabReady.BackColor.Name)
                window.Close()
            End Sub
        ' Exceptions thrown on the UI thread land here rather than escaping Main, so the Assert at
        ' 233 can report them.
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(sender, e) failure = e.Exception
        AddHandler Application.Idle, onIdle
        AddHandler Application.ThreadException, onError
        Try
            Project1.Form1.Main()
        Finally
            ' Removing the handlers in Finally keeps them from running during later tests, even if
            ' Main throws.
            RemoveHandler Application.Idle, onIdle
            RemoveHandler Application.ThreadException, onError
        End Try
        Assert.Null(failure)
        Assert.Equal("Com1|HI-Any|Auto|Unit 1|Ready|Green", shown)
    End Sub

    <Fact>
    Public Sub WindowTimersKeepTime()
        Using window As New Project1.Form1
            Dim ticks As New Collections.Generic.Dictionary(Of String, Integer)
            For Each timer In {window.TimerSampleRate, window.TimerCommandProbe, window.TimerClearMsg}
                ticks(timer.Name) = 0
                ' Ticks are counted per timer, keyed by the sending control's Name.
                AddHandler timer.Timer, Sub(sender, e) ticks(CType(sender, AxHiResTimer).Name) += 1
            Next
            window.Show()
            Pump(2300)
            ' Over 2300 ms only the sample-rate timer ticks, once. The command and clear-message
            ' timers start disabled.
            Assert.Equal(1, ticks("TimerSampleRate"))
            Assert.Equal(0, ticks("TimerCommandProbe"))
            Assert.Equal(0, ticks("TimerClearMsg"))

            window.LabStatus.Text = "Probe error"
            ' At 100 ms the timer fires once within 500 ms. It then turns itself off and puts back
            ' "OK", so the count stays at 1.
            window.TimerClearMsg.Interval = 100
            window.TimerClearMsg.Enabled = True
            Pump(500)
            Assert.Equal(1, ticks("TimerClearMsg"))
            Assert.Equal("OK", window.LabStatus.Text)
            Assert.False(window.TimerClearMsg.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub HiResTimerWorksOnAForm()
        Using form As New Form, timer As New AxHiResTimer
            ' Until it is initialised and placed on a form, the control has no ActiveX state, so
            ' StartTimer throws.
            Assert.Throws(Of AxHost.InvalidActiveXStateException)(Sub() timer.StartTimer())
            CType(timer, ComponentModel.ISupportInitialize).BeginInit()
            form.Controls.Add(timer)
            CType(timer, ComponentModel.ISupportInitialize).EndInit()
            Dim ticks = 0
            AddHandler timer.Timer, Sub(sender, e) ticks += 1
            form.Show()

            timer.Interval = 50
            timer.StartTimer()
            Assert.True(timer.Enabled)
            Pump(400)
            timer.StopTimer()
            Assert.False(timer.Enabled)
            ' 400 ms at 50 ms per tick is about 8 ticks. The range leaves room for pumping delays.
            Assert.InRange(ticks, 2, 8)
            Dim stoppedAt = ticks
            Pump(200)
            Assert.Equal(stoppedAt, ticks)

            timer.Enabled = True
            Pump(200)
            Assert.True(ticks > stoppedAt)
            ' Sleep blocks the loop for about six intervals, so the timer records ticks it could
            ' not deliver.
            Threading.Thread.Sleep(300)
            Pump(100)
            Assert.True(timer.EventsMissed >= 4, "missed " & timer.EventsMissed)
            Assert.Equal("1.0.0.0", timer.Version)

            ' Removing a handler that the event provider never had leaves it as it was.
            Dim providerType = GetType(HIRESTIMERLib.HiResTimer).Assembly.GetType("HIRESTIMERLib._DHiResTimerEvents_EventProvider")
            ' The provider type is looked up by name and built with Nothing as its single
            ' constructor argument.
            Dim provider = CType(Activator.CreateInstance(providerType, New Object() {Nothing}), HIRESTIMERLib._DHiResTimerEvents_Event)
            RemoveHandler provider.Timer, Sub() ticks += 1
        End Using
    End Sub
End Class
