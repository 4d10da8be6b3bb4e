Imports WindowsApplication1.My.MyProject

''' <summary>
''' Statuses are raised by hand through TestConfig.Report. Report stops the monitor's own pings
''' first, so a real ping result cannot overwrite the status under test.
''' </summary>
Public Class InternetStatusTests

    <Fact>
    Public Sub Form2ShowsTheReportedStatus()
        OnOwnThread(Sub()
                        WriteConfig()
                        Forms.Form2.Show()
                        Dim label = Forms.Form2.ToolStripStatusLabel_Text
                        ' Reporting offline first and then online makes each assertion see the
                        ' label change. A label that merely kept its starting text would not pass.
                        Report(MonitorOf(Forms.Form2), False)
                        Assert.Equal("Internet disconnected.", label.Text)
                        Report(MonitorOf(Forms.Form2), True)
                        Assert.Equal("Internet Connected.", label.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Form4ShowsTheReportedStatusAndADisconnectStopsSending()
        OnOwnThread(Sub()
                        Assert.Equal({"Successfully connected"}, Connect())
                        Dim form = Forms.Form4
                        ' Sending is started first, so that a disconnect can be shown to stop it:
                        ' the timer goes off, Start is enabled again and Stop is disabled.
                        form.Button1.PerformClick()
                        Report(MonitorOf(form), False)
                        Assert.Equal("Internet disconnected.", form.ToolStripStatusLabel_Text.Text)
                        Assert.False(form.Timer1.Enabled)
                        Assert.True(form.Button1.Enabled)
                        Assert.False(form.Button2.Enabled)
                        Report(MonitorOf(form), True)
                        Assert.Equal("Internet Connected.", form.ToolStripStatusLabel_Text.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub AFailedLookupReportsOfflineAndAStoppedMonitorStartsAgain()
        ' The host name can never resolve, so every lookup fails and every reported status must be
        ' offline.
        Dim monitor As New WindowsApplication1.CheckInternetConnection("nothing.invalid")
        Dim statuses As New Concurrent.ConcurrentQueue(Of Boolean)
        AddHandler monitor._ConnectionStatus, AddressOf statuses.Enqueue
        monitor.StartMonitoring()
        ' A background thread cannot keep the test process alive if the monitor is never stopped.
        Assert.True(ThreadOf(monitor).IsBackground)
        monitor.StopMonitoring()
        ' Join returns False if the worker is still running after 5 s, which would mean
        ' StopMonitoring did not end its loop.
        Assert.True(ThreadOf(monitor).Join(5000))
        ' A restart after a stop must report again. The wait below needs at least one status, and
        ' none of them may be True.
        monitor.StartMonitoring()
        Assert.True(WaitFor(Function() statuses.Count > 0))
        Assert.DoesNotContain(True, statuses)
        monitor.Dispose()
    End Sub

    <Fact>
    Public Sub CancelStopsTheMonitor()
        Dim monitor As Threading.Thread = Nothing
        OnOwnThread(Sub()
                        WriteConfig()
                        Forms.Form2.Show()
                        ' The thread is read inside the form's thread before Cancel is pressed.
                        ' Cancel closes the window, and the join happens afterwards, outside
                        ' OnOwnThread.
                        monitor = ThreadOf(MonitorOf(Forms.Form2))
                        Forms.Form2.Button2.PerformClick()
                    End Sub)
        Assert.True(monitor.Join(5000))
    End Sub

    <Fact>
    Public Sub ExitAfterConnectStopsEveryMonitor()
        Dim monitors As New List(Of Threading.Thread)
        OnOwnThread(Sub()
                        Assert.Equal({"Successfully connected"}, Connect())
                        monitors.Add(ThreadOf(MonitorOf(Forms.Form2)))
                        monitors.Add(ThreadOf(MonitorOf(Forms.Form4)))
                        ' Exiting from Form4 is expected to end both monitors, including the one
                        ' Form2 started before it was hidden. Each is joined with its own 5 s
                        ' limit.
                        Forms.Form4.ExitToolStripMenuItem.PerformClick()
                    End Sub)
        Assert.All(monitors, Sub(thread) Assert.True(thread.Join(5000)))
    End Sub

End Class
