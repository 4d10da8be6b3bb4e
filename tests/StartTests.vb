Imports WindowsApplication1.My.MyProject

''' <summary>
''' Runs the program through its own application entry point, as a user starting it would, rather
''' than creating Form2 directly.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsForm2WithTheFieldsOfConfigIni()
        ' All seven keys get values distinct from the shipped ones, so each field proves it was
        ' read from the rewritten file.
        WriteConfig("username=mill7", "password=pw7", "dbtype=2", "hostname=dbhost", "dbuser=reader", "dbpass=secret", "dbname=plant")
        Dim shown As Form = Nothing
        Dim fields As String() = Nothing
        ' Idle fires once the startup form is shown and then again on each later idle pass. The
        ' guard makes the handler act only once, and closing the form ends Run.
        Dim onIdle As EventHandler = Sub()
                                         If shown IsNot Nothing Then Return
                                         shown = Application.OpenForms(0)
                                         Dim f = Forms.Form2
                                         fields = {f.TextBox_Username_Kilang.Text, f.TextBox_Password_Kilang.Text, f.TextBox_DBType.Text, f.TextBox_hostName.Text, f.TextBox_userName.Text, f.TextBox_password.Text, f.TextBox_dbName.Text}
                                         shown.Close()
                                     End Sub
        OnOwnThread(Sub()
                        AddHandler System.Windows.Forms.Application.Idle, onIdle
                        ' Run blocks this thread until the startup form closes. The fields are
                        ' therefore captured by the Idle handler while the form is open, not after
                        ' Run returns.
                        WindowsApplication1.My.MyProject.Application.Run(New String() {})
                        RemoveHandler System.Windows.Forms.Application.Idle, onIdle
                    End Sub)
        Assert.IsType(Of WindowsApplication1.Form2)(shown)
        ' A dbtype of 2 is expected to appear as its labelled name, not as the bare number.
        Assert.Equal({"mill7", "pw7", "2 - MSSQL (Microsoft)", "dbhost", "reader", "secret", "plant"}, fields)
    End Sub

End Class
