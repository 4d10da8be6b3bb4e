Imports System.IO
Imports System.Reflection
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Helpers shared by the tests: the program's config.ini, its message boxes and its database.
Module TestConfig

    ' Form2 reads config.ini beside the running executable; under the test host that is the
    ' host's folder, so the tests write it there from the config.ini that ships with the program.
    Sub WriteConfig(ParamArray changes As String())
        Dim lines As New List(Of String)(ShippedConfig)
        For Each change As String In changes
            Dim key As String = change.Substring(0, change.IndexOf("=") + 1)
            lines.RemoveAll(Function(l) l.StartsWith(key))
            If Not change.EndsWith("=") Then lines.Add(change)
        Next
        File.WriteAllLines(Path.Combine(System.Windows.Forms.Application.StartupPath, "config.ini"), lines)
    End Sub

    ' Runs the action and closes each message box that it shows, returning their texts.
    Function CloseMessageBoxes(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If form.GetType().Name = "MessageBoxForm" Then
                                           texts.Add(CStr(form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)))
                                           form.Close()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    ReadOnly ShippedConfig As String() = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "config.ini"))

    Private Function Shipped(key As String) As String
        Return ShippedConfig.First(Function(l) l.StartsWith(key & "=")).Substring(key.Length + 1)
    End Function

    ' Runs SQL on the program's database as the user that config.ini names; returns the first value.
    Function Sql(statement As String) As Object
        Using connection As New MySqlConnection("Server=" & Shipped("hostname") & ";User Id=" & Shipped("dbuser") & ";Password=" & Shipped("dbpass") & ";Database=" & Shipped("dbname"))
            connection.Open()
            Return New MySqlCommand(statement, connection).ExecuteScalar()
        End Using
    End Function

    ' Pumps the message loop until the condition holds, for 15 s at the most.
    Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 15) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        While Not condition() AndAlso Date.Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return condition()
    End Function

    ' Runs a test on a thread of its own, then closes its windows as a user does, the last one first.
    ' Application.Exit, which the forms call on closing, ends every later message loop of its
    ' thread, and default form instances are per thread.
    Sub OnOwnThread(body As Action)
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim thread As New Threading.Thread(Sub()
                                               Try
                                                   body()
                                               Catch ex As Exception
                                                   failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                                               Finally
                                                   For Each form As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                                                       If Not form.IsDisposed Then form.Close()
                                                   Next
                                               End Try
                                           End Sub)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ' The monitor that a window started, and its worker thread.
    Function MonitorOf(form As Form) As WindowsApplication1.CheckInternetConnection
        Return CType(form.GetType().GetField("_checkInternetConnection", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), WindowsApplication1.CheckInternetConnection)
    End Function

    Function ThreadOf(monitor As WindowsApplication1.CheckInternetConnection) As Threading.Thread
        Return CType(GetType(WindowsApplication1.CheckInternetConnection).GetField("_pingThread", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(monitor), Threading.Thread)
    End Function

    ' Stops the monitor's own pings, then raises its status event with the given status.
    Sub Report(monitor As WindowsApplication1.CheckInternetConnection, status As Boolean)
        monitor.StopMonitoring()
        ThreadOf(monitor).Join()
        Dim handlers = CType(GetType(WindowsApplication1.CheckInternetConnection).GetField("_ConnectionStatusEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(monitor), [Delegate])
        handlers.DynamicInvoke(status)
    End Sub

    ' Shows Form2 as the program starts it and presses Connect, returning the messages shown.
    Function Connect(ParamArray changes As String()) As List(Of String)
        WriteConfig(changes)
        WindowsApplication1.My.MyProject.Forms.Form2.Show()
        Return CloseMessageBoxes(AddressOf WindowsApplication1.My.MyProject.Forms.Form2.Button1.PerformClick)
    End Function

End Module
