''' <summary>Runs the window's message loop, as a person waiting would, so that its timers tick.</summary>
Module WindowPump
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim clock = Stopwatch.StartNew()
        While clock.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
    End Sub
End Module
