Imports System.IO
Imports WindowsApplication1.My.MyProject

''' <summary>
''' Checks that the config-file button starts a separate process for config.ini. It finds that
''' process by watching for new folders under /proc, because the click returns no handle to it.
''' </summary>
Public Class ConfigFileTests

    ' The arguments of a running process, from its command line, or none once it has ended.
    Private Function Arguments(folder As String) As String()
        ' /proc/<pid>/cmdline separates arguments with NUL. Trimming the trailing NUL first stops
        ' Split from adding an empty last element. An IOException means the process has ended, and
        ' the empty array makes Contains false for it.
        Try
            Return File.ReadAllText(folder & "/cmdline").TrimEnd(ControlChars.NullChar).Split(ControlChars.NullChar)
        Catch ex As IOException
            Return {}
        End Try
    End Function

    <Fact>
    Public Sub ConfigFileOpensConfigIniInNotepad()
        OnOwnThread(Sub()
                        WriteConfig()
                        Forms.Form2.Show()
                        ' The snapshot taken before the click limits the search to processes
                        ' started afterwards. An older instance of the same program then cannot
                        ' match.
                        Dim before = Directory.GetDirectories("/proc")
                        Dim folder As String = Nothing
                        Forms.Form2.Button_ConfigFile.PerformClick()
                        Assert.True(WaitFor(Function()
                                                ' This runs on each poll of WaitFor. It takes the
                                                ' first new process whose arguments include
                                                ' notepad.exe, and leaves folder set for the lines
                                                ' after the wait.
                                                folder = Directory.GetDirectories("/proc").Except(before).FirstOrDefault(Function(d) Arguments(d).Contains("notepad.exe"))
                                                Return folder IsNot Nothing
                                            End Function))
                        ' Each folder under /proc is named by its process id, so the folder name
                        ' converts straight to the id.
                        Dim notepad = Process.GetProcessById(CInt(Path.GetFileName(folder)))
                        Try
                            ' Mono runs it as "mono notepad.exe <file>", with the backslash of "folder\config.ini" dropped.
                            Assert.Equal({"notepad.exe", System.Windows.Forms.Application.StartupPath & "config.ini"}, Arguments(folder).Skip(1))
                        Finally
                            ' The kill sits in Finally, so a failed assertion still closes the
                            ' window instead of leaving the process running after the test.
                            notepad.Kill()
                        End Try
                    End Sub)
    End Sub

End Class
