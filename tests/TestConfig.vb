Imports System.IO
Imports System.Reflection

' Helpers shared by the tests: the program's config.ini, its message boxes and its database.
Module TestConfig

    ' Form2 reads config.ini beside the running executable; under the test host that is the
    ' host's folder, so the tests write it there from the config.ini that ships with the program.
    Sub WriteConfig(ParamArray changes As String())
        Dim lines As New List(Of String)(File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "config.ini")))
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

End Module
