''' <summary>
''' Exercises the shutdown-timer window end to end: tests build and start a Form1 through Started,
''' then poll the message loop with Pump so the form's timer can tick, and check the resulting
''' label, button and picker states. The startup test instead runs the program's entry point and
''' closes the window from an Idle handler so the call can return. The error test closes the message
''' box from a separate timer, and the last test reads the log written by the ShutDown program found
''' on PATH.
''' </summary>
Public Class Form1Tests

    ' WinForms timers tick only while messages are pumped.
    Private Shared Sub Pump(ByVal seconds As Double, Optional ByVal done As Func(Of Boolean) = Nothing)
        Dim until As Date = Now.AddSeconds(seconds)
        ' Ends at the deadline or as soon as done returns True; with no predicate it always waits
        ' the full time.
        Do While Now < until AndAlso (done Is Nothing OrElse Not done())
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Shared Function Started(ByVal target As Date) As Form1
        Dim f As New Form1()
        f.Show()
        ' The target must be set before the click so the start handler reads it.
        f.dtPicker1.Value = target
        f.btStart.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub TheProgramOpensItsWindowAndEndsWhenItCloses()
        Dim title As String = Nothing, minDate As Date, button As String = Nothing
        Dim onIdle As EventHandler =
            Sub()
                ' ToList takes a copy because Close removes forms from OpenForms during the loop.
                For Each f As Form1 In Application.OpenForms.OfType(Of Form1)().ToList()
                    title = f.Text : minDate = f.dtPicker1.MinDate : button = f.btStart.Text
                    f.Close()
                Next
            End Sub
        AddHandler Application.Idle, onIdle
        Try
            ' This blocks until the window closes; Idle fires once the loop is waiting, so the
            ' handler reads the values and then closes the form.
            GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        Finally
            RemoveHandler Application.Idle, onIdle
        End Try
        Assert.Equal("Desliga-me", title)
        Assert.Equal(Today, minDate)
        Assert.Equal("Iniciar", button)
    End Sub

    <Fact>
    Public Sub CountsDownInMinutesThenInSeconds()
        ' Five minutes thirty seconds ahead must read 5, so the remaining minutes are shown as
        ' whole minutes, not rounded up.
        Using f As Form1 = Started(Now.AddMinutes(5).AddSeconds(30))
            Pump(3, Function() f.lblRest.Text <> "")
            Assert.Equal("Vou-me desligar dentro de 5 minutos.", f.lblRest.Text)
            Assert.Equal("Parar", f.btStart.Text)
            Assert.Equal(Color.Firebrick, f.btStart.BackColor)
            Assert.False(f.dtPicker1.Enabled)
            Assert.False(f.pig1.Visible)
        End Using
        ' At 40.5 seconds, after up to a second of waiting, the text switches to whole seconds and
        ' reads 39.
        Using f As Form1 = Started(Now.AddSeconds(40.5))
            Pump(3, Function() f.lblRest.Text <> "")
            Assert.Equal("Vou-me desligar dentro de 39 segundos.", f.lblRest.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PararStopsTheCountdown()
        Using f As Form1 = Started(Now.AddMinutes(5))
            ' Waits for the running state so the second click stops rather than starts.
            Pump(3, Function() f.btStart.Text = "Parar")
            f.btStart.PerformClick()
            Assert.False(f.Timer1.Enabled)
            Assert.False(f.lblRest.Visible)
            Assert.True(f.dtPicker1.Enabled)
            Assert.Equal("Iniciar", f.btStart.Text)
            Assert.Equal(Color.SteelBlue, f.btStart.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub APastTimeShowsTheErrorAndStartsNothing()
        Dim boxTitle As String = Nothing
        ' The message box blocks inside PerformClick; this timer ticks within the box's own
        ' message loop and closes it so Started can return.
        Dim closer As New Timer With {.Interval = 300}
        AddHandler closer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.OfType(Of Form)().Where(Function(x) TypeOf x IsNot Form1).ToList()
                    boxTitle = box.Text
                    box.Close()
                Next
            End Sub
        closer.Start()
        Using f As Form1 = Started(Today)
            closer.Dispose()
            Assert.Equal("Erro!!!", boxTitle)
            Assert.False(f.Timer1.Enabled)
            Assert.False(f.lblRest.Visible)
            Assert.True(f.dtPicker1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AtZeroTheTimerStopsAndShutDownRuns()
        ' The stand-in stubs/ShutDown, found on PATH, records its arguments beside itself.
        Dim log As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/ShutDown.log")
        ' Removing an old log keeps a previous run from satisfying the check.
        IO.File.Delete(log)
        Using f As Form1 = Started(Now.AddSeconds(2))
            Pump(5, Function() Not f.Timer1.Enabled)
            Assert.False(f.Timer1.Enabled)
        End Using
        ' The log may appear after the timer stops, so it is polled until non-empty.
        Pump(2, Function() IO.File.Exists(log) AndAlso IO.File.ReadAllText(log) <> "")
        Assert.Equal({"/f /s /t 0"}, IO.File.ReadAllLines(log))
    End Sub

End Class
