Imports WindowsApplication1.My.MyProject

Public Class ReloadTests

    <Fact>
    Public Sub ReloadShowsTheNewValuesOfConfigIni()
        OnOwnThread(Sub()
                        WriteConfig()
                        Dim f = Forms.Form2
                        f.Show()
                        ' "username=" has no value, so WriteConfig drops that key entirely. Reload
                        ' must then clear the username box rather than keep the old text.
                        WriteConfig("password=pw8", "dbtype=2", "hostname=dbhost8", "dbuser=reader8", "dbpass=secret8", "dbname=plant8", "username=")
                        f.Button_Reload.PerformClick()
                        Assert.Equal({"", "pw8", "2 - MSSQL (Microsoft)", "dbhost8", "reader8", "secret8", "plant8"}, {f.TextBox_Username_Kilang.Text, f.TextBox_Password_Kilang.Text, f.TextBox_DBType.Text, f.TextBox_hostName.Text, f.TextBox_userName.Text, f.TextBox_password.Text, f.TextBox_dbName.Text})
                        ' The empty username now read by Connect must produce exactly this one
                        ' message box. That proves the reload reached the value Connect checks.
                        Assert.Equal({"Factory Username empty!!"}, CloseMessageBoxes(AddressOf f.Button1.PerformClick))
                    End Sub)
    End Sub

End Class
