Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Text
Imports System.Net
Imports System.Net.Sockets
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient

Public Class Form2

    ''' <summary>
    ''' Both connections receive the same connection string in Button1_Click and are opened there;
    ''' saveinfo runs its commands on SQLConnection only.
    ''' </summary>
    Public SQLConnection As New MySql.Data.MySqlClient.MySqlConnection
    Public SQLConnection2 As New MySql.Data.MySqlClient.MySqlConnection
    ''' <summary>
    ''' Created and started in Form2_Load; successful login, Button2 and closing the form each stop
    ''' it, detach ConnectionStatus and dispose it.
    ''' </summary>
    Private _checkInternetConnection As CheckInternetConnection
    ''' <summary>
    ''' Chooses the branch taken in ConnectionStatus; the False branch, on a connected status,
    ''' clears _DownTimeStart and sets this back to True.
    ''' </summary>
    Private _IsInternetConnected As Boolean = True
    Private _DownTimeStart As DateTime

    ''' <summary>
    ''' Joins username and password with "|", Base64-encodes the ASCII bytes, and sends that text
    ''' both URL-escaped in the query string and as the UTF-8 POST body. The whole response body is
    ''' returned as text. Example: "ab" and "cd" become "ab|cd", then "YWJ8Y2Q=", which appears in
    ''' the query as "YWJ8Y2Q%3D". Characters outside ASCII turn into "?" before encoding.
    ''' </summary>
    Private Function Send_Login(Username As String, Password As String) As String

        Dim Sgn64 As String = Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(Username & "|" & Password))
        Dim cookieJar As New CookieContainer
        Dim encoding As New UTF8Encoding
        Dim PostData As Byte() = encoding.GetBytes(Sgn64)
        Dim request As HttpWebRequest = DirectCast(WebRequest.Create("http://iremote.example/process/p_pool_data.php?sgn=" & Uri.EscapeDataString(Sgn64)), HttpWebRequest)
        request.Method = "POST"
        request.KeepAlive = True
        request.CookieContainer = cookieJar
        request.ContentType = "application/x-www-form-urlencoded"
        request.Referer = "http://iremote.example/process/p_pool_data.php"
        request.UserAgent = "Mozilla/5.0 (Windows; U; Windows NT 6.1; ru; rv:1.9.2.3) Gecko/20100401 Firefox/4.0 (.NET CLR 3.5.30729)"
        request.UserAgent = "Sample Monitoring Agent (Send Login)"
        ' Must equal the number of bytes written to the request stream below.
        request.ContentLength = PostData.Length

        Dim requestStream As Stream = request.GetRequestStream()
        requestStream.Write(PostData, 0, PostData.Length)
        requestStream.Close()
        ' GetResponse throws WebException on a failed HTTP status or network error; Button1_Click
        ' catches it and shows "Fail to connect" with the message.
        Dim response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)
        ' The cookie jar is local to this call, so cookies from one login do not carry over to the
        ' next.
        cookieJar.Add(response.Cookies)
        Dim reader As New StreamReader(response.GetResponseStream)
        Dim output As String = reader.ReadToEnd
        response.Close()
        Return output

    End Function

    ''' <summary>
    ''' Handler for the monitor's _ConnectionStatus event: True shows the online text and icon,
    ''' False the offline ones. The label update relies on Form2_Load turning off
    ''' CheckForIllegalCrossThreadCalls, which disables the exception WinForms throws when a control
    ''' is touched from a thread other than the one that created it.
    ''' </summary>
    Private Sub ConnectionStatus(ByVal Status As Boolean)

        If _IsInternetConnected = True Then
            If Status Then
                ToolStripStatusLabel_Text.Text = "Internet Connected."
                ToolStripStatusLabel_Image.Image = My.Resources.status_online_icon_3420
            Else
                ToolStripStatusLabel_Text.Text = "Internet disconnected."
                ToolStripStatusLabel_Image.Image = My.Resources.status_offline_icon_3419
            End If
        Else
            ' This branch runs only while _IsInternetConnected is False. A connected status resets
            ' the downtime start and flips the flag, so later events take the first branch.
            If Status Then
                _DownTimeStart = Date.MinValue
                ToolStripStatusLabel_Text.Text = "Internet connected."
                ToolStripStatusLabel_Image.Image = My.Resources.status_online_icon_3420
                _IsInternetConnected = True
            Else
                ToolStripStatusLabel_Text.Text = "Internet disconnected."
                ToolStripStatusLabel_Image.Image = My.Resources.status_offline_icon_3419
            End If
        End If

    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles Me.Load
        CheckForIllegalCrossThreadCalls = False
        Dim i As Integer
        _checkInternetConnection = New CheckInternetConnection()
        _checkInternetConnection.StartMonitoring()
        AddHandler _checkInternetConnection._ConnectionStatus, AddressOf ConnectionStatus

        ' Settings come from config.ini in the application's startup folder, section AgentConfig.
        Dim nowpath As String = Application.StartupPath
        ' The same buffer is refilled on every call. A missing key gives the default "", which
        ' clears the matching text box. Values longer than 499 characters are cut off, because the
        ' capacity also holds the terminating null.
        Dim sNewVal As New StringBuilder(500)

        i = (GetPrivateProfileString("AgentConfig", "password", "", sNewVal, sNewVal.Capacity, nowpath & "\config.ini"))

        TextBox_Password_Kilang.Text = sNewVal.ToString

        i = (GetPrivateProfileString("AgentConfig", "username", "", sNewVal, sNewVal.Capacity, nowpath & "\config.ini"))

        TextBox_Username_Kilang.Text = sNewVal.ToString

        i = (GetPrivateProfileString("AgentConfig", "dbtype", "", sNewVal, sNewVal.Capacity, nowpath & "\config.ini"))
        ' Only the exact value "2" selects MSSQL; any other value, including a missing key, shows
        ' MySQL.
        If sNewVal.ToString = "2" Then
            TextBox_DBType.Text = "2 - MSSQL (Microsoft)"
        Else
            TextBox_DBType.Text = "1 - MySQL"
        End If
        i = (GetPrivateProfileString("AgentConfig", "hostname", "", sNewVal, sNewVal.Capacity, nowpath & "\config.ini"))

        TextBox_hostName.Text = sNewVal.ToString

        i = (GetPrivateProfileString("AgentConfig", "dbuser", "", sNewVal, sNewVal.Capacity, nowpath & "\config.ini"))

        TextBox_userName.Text = sNewVal.ToString

        i = (GetPrivateProfileString("AgentConfig", "dbpass", "", sNewVal, sNewVal.Capacity, nowpath & "\config.ini"))

        TextBox_password.Text = sNewVal.ToString

        i = (GetPrivateProfileString("AgentConfig", "dbname", "", sNewVal, sNewVal.Capacity, nowpath & "\config.ini"))

        TextBox_dbName.Text = sNewVal.ToString

    End Sub


    ''' <summary>
    ''' Reports only the first empty field, in the order checked. The factory login is sent before
    ''' either database connection is opened, so a rejected login never touches the database.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim connectStr As String


        If TextBox_Username_Kilang.Text = "" Then
            MsgBox("Factory Username empty!!")

        ElseIf TextBox_Password_Kilang.Text = "" Then
            MsgBox("Factory Password empty!!")

        ElseIf TextBox_hostName.Text = "" Then
            MsgBox("Database Host Name empty!!")

        ElseIf TextBox_userName.Text = "" Then
            MsgBox("Database User Name empty!!")

        ElseIf TextBox_password.Text = "" Then
            MsgBox("Database Password empty!!")

        ElseIf TextBox_dbName.Text = "" Then
            MsgBox("Database Name empty!!")

        Else
            ' The builder quotes each value, so characters such as ";" in a password cannot split
            ' the connection string.
            connectStr = (New MySqlConnectionStringBuilder With {.Server = TextBox_hostName.Text, .UserID = TextBox_userName.Text, .Password = TextBox_password.Text, .Database = TextBox_dbName.Text}).ConnectionString
            ' Form4's label is set before the login check, so it holds this username even when the
            ' login then fails.
            Form4.Label_FactoryNo.Text = "Factory No. : " & TextBox_Username_Kilang.Text
            Me.SQLConnection.ConnectionString = connectStr
            Me.SQLConnection2.ConnectionString = connectStr

            Try
                Dim opStatus As String = Send_Login(TextBox_Username_Kilang.Text, TextBox_Password_Kilang.Text)
                ' Only the exact body "fail" rejects the login; any other reply counts as success.
                If opStatus = "fail" Then


                    MessageBox.Show("Factory username and password is incorrect. Please check your username and password")
                    Exit Sub
                End If
                Me.SQLConnection.Open()
                Me.SQLConnection2.Open()
                ' Only the first connection's state decides success.
                Dim state = SQLConnection.State
                If (state = ConnectionState.Open) Then

                    MessageBox.Show("Successfully connected", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' Because the form is only hidden, and hiding does not raise Closed, the
                    ' monitor has to be torn down here.
                    _checkInternetConnection.StopMonitoring()
                    RemoveHandler _checkInternetConnection._ConnectionStatus, AddressOf ConnectionStatus
                    _checkInternetConnection.Dispose()


                    ' The login reply body, anything other than "fail", is shown as the factory ID
                    ' on Form4.
                    Form4.Label_FactoryID.Text = opStatus
                    Me.Hide()
                    Form4.Show()
                Else
                    SQLConnection.Close()
                    MsgBox("Fail to connect")
                End If

            Catch ex As Exception
                ' Calling Close on a connection that never opened raises no error.
                SQLConnection.Close()
                MsgBox("Fail to connect" & ex.Message)
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Runs the given SQL text unchanged on SQLConnection, which must already be open from
    ''' Button1_Click. Any exception goes to the caller, and the success message appears only after
    ''' the statement ran.
    ''' </summary>
    Sub saveinfo(ByRef SQLStatement As String)

        Dim myCommand As New MySqlCommand()

        With myCommand
            .CommandText = SQLStatement
            .CommandType = CommandType.Text
            .Connection = SQLConnection
            .ExecuteNonQuery()
        End With

        MsgBox("info successfully add")

    End Sub


    ''' <summary>
    ''' Returns an empty string for any non-empty name and the message for a zero-length one.
    ''' Passing Nothing throws at .Length.
    ''' </summary>
    Private Function ValidateAuthorName(ByVal name As String) As String
        Dim errorString As [String] = String.Empty
        If name.Length <= 0 Then
            errorString = "Author name is required."
        End If

        Return errorString
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        _checkInternetConnection.StopMonitoring()
        RemoveHandler _checkInternetConnection._ConnectionStatus, AddressOf ConnectionStatus
        _checkInternetConnection.Dispose()
        ' Application.Exit closes every open form, including Form4 after a login has hidden this
        ' one.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Does the same teardown as Button2, so closing the window also ends the whole application.
    ''' </summary>
    Private Sub Form2_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        _checkInternetConnection.StopMonitoring()
        RemoveHandler _checkInternetConnection._ConnectionStatus, AddressOf ConnectionStatus
        _checkInternetConnection.Dispose()
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Repeats the reads in Form2_Load, so edits saved to config.ini can be loaded without
    ''' restarting; the connection monitor is left as it is.
    ''' </summary>
    Private Sub Button_Reload_Click(sender As Object, e As EventArgs) Handles Button_Reload.Click
        Dim i As Integer

        Dim nowpath As String = Application.StartupPath
        Dim sNewVal As New StringBuilder(500)

        i = (GetPrivateProfileString("AgentConfig", "password", "", sNewVal, sNewVal.Capacity, nowpath & "\config.ini"))

        TextBox_Password_Kilang.Text = sNewVal.ToString

        i = (GetPrivateProfileString("AgentConfig", "username", "", sNewVal, sNewVal.Capacity, nowpath & "\config.ini"))

        TextBox_Username_Kilang.Text = sNewVal.ToString

        i = (GetPrivateProfileString("AgentConfig", "dbtype", "", sNewVal, sNewVal.Capacity, nowpath & "\config.ini"))
        If sNewVal.ToString = "2" Then
            TextBox_DBType.Text = "2 - MSSQL (Microsoft)"
        Else
            TextBox_DBType.Text = "1 - MySQL"
        End If
        i = (GetPrivateProfileString("AgentConfig", "hostname", "", sNewVal, sNewVal.Capacity, nowpath & "\config.ini"))

        TextBox_hostName.Text = sNewVal.ToString

        i = (GetPrivateProfileString("AgentConfig", "dbuser", "", sNewVal, sNewVal.Capacity, nowpath & "\config.ini"))

        TextBox_userName.Text = sNewVal.ToString

        i = (GetPrivateProfileString("AgentConfig", "dbpass", "", sNewVal, sNewVal.Capacity, nowpath & "\config.ini"))

        TextBox_password.Text = sNewVal.ToString

        i = (GetPrivateProfileString("AgentConfig", "dbname", "", sNewVal, sNewVal.Capacity, nowpath & "\config.ini"))

        TextBox_dbName.Text = sNewVal.ToString
    End Sub

    Private Sub Button_ConfigFile_Click(sender As Object, e As EventArgs) Handles Button_ConfigFile.Click
        Dim nowpath As String = Application.StartupPath
        ' Notepad starts without the form waiting for it, and changes show in the fields only
        ' after Reload.
        Process.Start("notepad.exe", nowpath & "\config.ini")
    End Sub
End Class
