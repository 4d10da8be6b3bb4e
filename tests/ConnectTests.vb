Imports WindowsApplication1.My.MyProject

''' <summary>
''' Each test goes through TestConfig.Connect. It writes config.ini with the given overrides, shows
''' Form2, presses Button1 and returns the texts of the message boxes shown.
''' </summary>
Public Class ConnectTests

    <Fact>
    Public Sub ConnectLogsTheFactoryInAndShowsForm4()
        OnOwnThread(Sub()
                        ' With no overrides the shipped config.ini is used. The test expects
                        ' exactly one message box, Form2 hidden, Form4 shown and both factory
                        ' labels filled.
                        Assert.Equal({"Successfully connected"}, Connect())
                        Assert.False(Forms.Form2.Visible)
                        Assert.True(Forms.Form4.Visible)
                        Assert.Equal("Factory No. : factory01", Forms.Form4.Label_FactoryNo.Text)
                        Assert.Equal("F001", Forms.Form4.Label_FactoryID.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub ALoginWhoseBase64HoldsAPlusLogsIn()
        OnOwnThread(Sub()
                        Assert.Equal({"Successfully connected"}, Connect("username=factory02", "password=pass~word"))
                        Assert.Equal("F002", Forms.Form4.Label_FactoryID.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub WrongFactoryPasswordKeepsForm2()
        OnOwnThread(Sub()
                        ' Only the factory password changes, so the test expects the one login
                        ' message and Form2 still on screen.
                        Assert.Equal({"Factory username and password is incorrect. Please check your username and password"}, Connect("password=wrong"))
                        Assert.True(Forms.Form2.Visible)
                    End Sub)
    End Sub

    <Fact>
    Public Sub DatabaseErrorSaysFailToConnect()
        OnOwnThread(Sub()
                        ' Assert.Single also requires exactly one message box. Only its opening
                        ' words are checked, so whatever text follows may vary.
                        Assert.StartsWith("Fail to connect", Assert.Single(Connect("dbpass=wrong")))
                        Assert.True(Forms.Form2.Visible)
                    End Sub)
    End Sub

End Class
