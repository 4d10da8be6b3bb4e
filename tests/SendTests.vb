Imports System.Net
Imports WindowsApplication1.My.MyProject

Public Class SendTests

    ' Empties both tables, connects, and runs the test on Form4 with a 100 ms timer.
    Private Sub OnForm4(body As Action(Of WindowsApplication1.Form4))
        Sql("DELETE FROM reading")
        Sql("DELETE FROM reading_log")
        OnOwnThread(Sub()
                        Assert.Equal({"Successfully connected"}, Connect())
                        ' At 100 ms the timer ticks often enough that the waits below end well
                        ' within their 15 s.
                        Forms.Form4.Timer1.Interval = 100
                        body(Forms.Form4)
                    End Sub)
    End Sub

    Private Function Insert(stack As String, readDate As String, readTime As String, reading As Integer) As Object
        ' The arguments are pasted in as SQL literals, so callers pass quotes or NULL themselves.
        ' LAST_INSERT_ID runs on the same connection, so ExecuteScalar returns the new row's id.
        Return Sql("INSERT INTO reading (factory_id, stack_id, read_date, read_time, total_pm, so2, no2, hcl, hf, co, co2, o2, nmvoc, opacity) VALUES ('F001', " & stack & ", " & readDate & ", " & readTime & ", 1.5, " & reading & ", 2, 3, 4, 5, 6, 7, 8, 9); SELECT LAST_INSERT_ID()")
    End Function

    <Fact>
    Public Sub StartSendsLogsAndDeletesEachRow()
        OnForm4(Sub(form)
            Insert("'S1'", "'2026-12-15'", "'08:28:00'", 4)
            ' Three "~" in a row give a "+" in the record's Base64, whatever the length of its id.
            Insert("'S~~~'", "'2026-12-15'", "'08:29:00'", 4)
            Dim id = Insert("'S1'", "'2026-12-15'", "'08:30:00'", 4)
            form.Button1.PerformClick()
            ' Success is judged by the table draining, because each row is deleted only after it
            ' is sent.
            Assert.True(WaitFor(Function() CLng(Sql("SELECT COUNT(*) FROM reading")) = 0))
            Assert.Equal(3L, CLng(Sql("SELECT COUNT(*) FROM reading_log WHERE log_error LIKE 'stored reading %'")))
            Assert.Equal("stored reading " & id.ToString(), Sql("SELECT log_error FROM reading_log WHERE reading_id = " & id.ToString() & " AND so2 = '4' AND read_date = '2026-12-15'"))
            ' Label9 is expected to hold today's date in the form dd MM yyyy.
            Assert.Equal(Date.Now.ToString("dd MM yyyy"), form.Label9.Text)
            ' The debug label keeps the report of the last row handled, so the row inserted last
            ' is expected to be sent last.
            Assert.Equal("Insert (" & id.ToString() & ") = 1, delete = 1", form.Label_debug.Text)
            Assert.False(form.Button1.Enabled)
            Assert.True(form.Button2.Enabled)
        End Sub)
    End Sub

    <Fact>
    Public Sub ZeroIsSentBlankAndRowsMissingAFieldStay()
        OnForm4(Sub(form)
            ' More rows missing a field than one tick reads come first.
            For i As Integer = 1 To 7
                Insert("NULL", "'2026-12-15'", "'08:31:00'", 1)
                Insert("'S2'", "NULL", "'08:32:00'", 1)
                Insert("'S3'", "'2026-12-15'", "NULL", 1)
                Insert("'S4'", "'0000-00-00'", "'08:33:00'", 1)
            Next
            Dim zero = Insert("'S1'", "'2026-12-15'", "'08:30:00'", 0)
            form.Button1.PerformClick()
            ' The wait ends only when the one valid row is logged. This needs the sender to reach
            ' that row past the 28 rows ahead of it.
            Assert.True(WaitFor(Function() CLng(Sql("SELECT COUNT(*) FROM reading_log")) = 1))
            ' A reading of 0 is expected in the log as an empty string, not as "0".
            Assert.Equal("", Sql("SELECT so2 FROM reading_log WHERE reading_id = " & zero.ToString()))
            ' Stopping first means no later tick can change the counts checked below.
            form.Button2.PerformClick()
            Assert.Equal(28L, CLng(Sql("SELECT COUNT(*) FROM reading")))
            Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM reading_log")))
        End Sub)
    End Sub

    <Fact>
    Public Sub FailedSendStopsTheBatchAndKeepsTheRows()
        OnForm4(Sub(form)
            Dim proxy = WebRequest.DefaultWebProxy
            ' Requests now go through a proxy that does not answer, so every send fails. The old
            ' proxy is restored in Finally because DefaultWebProxy is shared by the whole process.
            WebRequest.DefaultWebProxy = New WebProxy("http://localhost:9")
            Try
                Insert("'S1'", "'2026-12-15'", "'08:30:00'", 4)
                Insert("'S1'", "'2026-12-15'", "'08:31:00'", 4)
                form.Button1.PerformClick()
                Assert.True(WaitFor(Function() form.Label_debug.Text = "Fail to connect"))
                form.Button2.PerformClick()
            Finally
                WebRequest.DefaultWebProxy = proxy
            End Try
            ' Both rows remain and nothing is logged. The first failure ended the batch before any
            ' row was logged or deleted.
            Assert.Equal(2L, CLng(Sql("SELECT COUNT(*) FROM reading")))
            Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM reading_log")))
        End Sub)
    End Sub

    <Fact>
    Public Sub ARowThatFailsLeavesLaterTicksSending()
        OnForm4(Sub(form)
            ' Mono's timer stops for good once a tick throws, so the test ticks as Windows' timer
            ' goes on doing.
            Dim tick As Action = Sub() GetType(WindowsApplication1.Form4).GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {form.Timer1, EventArgs.Empty})
            Insert("'S1'", "'2026-12-15'", "'08:31:00'", 4)
            ' The database drops the idle log connection, so the insert fails.
            Forms.Form2.SQLConnection2.Close()
            Assert.IsType(Of InvalidOperationException)(Assert.Throws(Of Reflection.TargetInvocationException)(tick).InnerException)
            ' With the log connection open again, the same row is sent and deleted on the next
            ' tick. A failed tick must not leave state that blocks later ones.
            Forms.Form2.SQLConnection2.Open()
            tick()
            Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM reading")))
        End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsSending()
        OnForm4(Sub(form)
            ' Stop comes straight after Start, before any row exists, so nothing is sent before
            ' the stop.
            form.Button1.PerformClick()
            form.Button2.PerformClick()
            Assert.False(form.Timer1.Enabled)
            Assert.True(form.Button1.Enabled)
            Assert.False(form.Button2.Enabled)
            Insert("'S1'", "'2026-12-15'", "'08:30:00'", 4)
            ' The one-second limit makes WaitFor return False if the row is still there. This
            ' covers only that second, at ten ticks' worth of time.
            Assert.False(WaitFor(Function() CLng(Sql("SELECT COUNT(*) FROM reading")) = 0, 1))
        End Sub)
    End Sub

End Class
