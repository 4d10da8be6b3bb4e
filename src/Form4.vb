' Pushes locally stored stack emission readings to a remote HTTP endpoint and moves each uploaded
' row from the reading table into reading_log. Timer1_Tick does the work in batches of up to 20
' rows, encoding each row and handing it to Send_Data, which POSTs it and returns the server's
' reply or the "Fail to connect" sentinel. Button1 and Button2 start and stop the timer.
' ConnectionStatus is driven by the internet monitor started on load, and it stops the timer and
' resets the buttons when the connection drops. Both database connections come from Form2 and must
' be open before the timer is started, and closing this form exits the application.
Imports MySql.Data.MySqlClient

Public Class Form4
#Region "Variables"
    Private _checkInternetConnection As CheckInternetConnection
    Private _IsInternetConnected As Boolean = True
    Private _DownTimeStart As DateTime
    ''' <summary>
    ''' Receives the cookies from the most recent successful Send_Data reply.
    ''' </summary>
    Dim logincookie As System.Net.CookieContainer
#End Region

    ''' <summary>
    ''' Handler for the monitor's status event. A drop halts Timer1 and leaves only Button1 enabled,
    ''' so uploads stay off until the user restarts them. A reconnect only updates the status strip
    ''' and does not restart the timer.
    ''' </summary>
    Private Sub ConnectionStatus(ByVal Status As Boolean)
        If _IsInternetConnected = True Then
            If Status = False Then
                ' Downtime start
                ToolStripStatusLabel_Text.Text = "Internet disconnected."
                ToolStripStatusLabel_Image.Image = My.Resources.status_offline_icon_3419
                Timer1.Enabled = False
                Button1.Enabled = True
                Button2.Enabled = False

            Else
                ' Downtime stop
                ToolStripStatusLabel_Text.Text = "Internet Connected."
                ToolStripStatusLabel_Image.Image = My.Resources.status_online_icon_3420

            End If
            Exit Sub
        End If
        If Status = False Then
            ' Downtime start
            ToolStripStatusLabel_Text.Text = "Internet disconnected."
            ToolStripStatusLabel_Image.Image = My.Resources.status_offline_icon_3419
            Timer1.Enabled = False
            Button1.Enabled = True
            Button2.Enabled = False

        Else
            ' Downtime stop
            _DownTimeStart = Nothing
            ToolStripStatusLabel_Text.Text = "Internet connected."
            ToolStripStatusLabel_Image.Image = My.Resources.status_online_icon_3420
            _IsInternetConnected = True
        End If
    End Sub

    Private Sub NewConnectionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Form2 also supplies SQLConnection and SQLConnection2, which Timer1_Tick uses.
        Form2.Show()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Form4_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Lets ConnectionStatus change the status strip, timer and buttons even if the monitor
        ' raises its event off the UI thread, instead of the cross-thread check throwing.
        Form4.CheckForIllegalCrossThreadCalls = False
        _checkInternetConnection = New CheckInternetConnection()
        _checkInternetConnection.StartMonitoring()
        AddHandler _checkInternetConnection._ConnectionStatus, AddressOf ConnectionStatus
        ' Uploads begin only when Button1 is pressed.
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Sends param in the query string of a POST, escaped with EscapeDataString so the Base64
    ''' characters '+', '/' and '=' survive the URL. It returns the response body as text, or "Fail
    ''' to connect" if any step throws; Timer1_Tick treats only that exact string as failure. Either
    ''' way the outcome is appended to Label11.
    ''' </summary>
    Private Function Send_Data(ByVal param As String) As String
        Dim res As String = "Fail to connect"
        Dim postData As String = ""

        Dim logincookie As New System.Net.CookieContainer
        Dim encoding As New System.Text.UTF8Encoding
        ' postData is empty, so ContentLength is 0 and all data travels in the URL.
        Dim byteData() As Byte = encoding.GetBytes(postData)
        Dim postReq As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://telemetry.example/process/p_pool_data.php?xyz=" + System.Uri.EscapeDataString(param))

        postReq.Method = "POST"
        postReq.KeepAlive = True
        postReq.CookieContainer = logincookie
        postReq.ContentType = "application/x-www-form-urlencoded"
        postReq.Referer = "http://telemetry.example/process/p_pool_data.php"
        postReq.UserAgent = "MELNETRA Monitoring Agent (Send Data)"
        postReq.ContentLength = byteData.Length

        Try


            Dim postreqstream As IO.Stream = postReq.GetRequestStream()

            postreqstream.Write(byteData, 0, byteData.Length)

            postreqstream.Close()

            Dim postresponse As System.Net.HttpWebResponse
            postresponse = postReq.GetResponse()
            logincookie.Add(postresponse.Cookies)
            Me.logincookie = logincookie
            Dim postreqreader As New IO.StreamReader(postresponse.GetResponseStream())

            res = postreqreader.ReadToEnd
            postresponse.Close()
            Label11.Text = Label11.Text + " : " + res
        Catch expObj As Exception
            Label11.Text = Label11.Text + " : Fail to connect"
        End Try
        Return res
    End Function

    ''' <summary>
    ''' Reads up to 20 rows in reading_id order through Form2.SQLConnection and uploads them one at
    ''' a time. For each reply other than "Fail to connect", it logs the row with the reply and
    ''' deletes it from reading. On a failed upload it stops, so the unsent row and those after it
    ''' stay in reading and are retried on the next tick in the same order.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        Dim encode As String
        Dim MsgtoByte As Byte()
        Dim readingid, factoryid, stackid, readdate, readtime, all As String
        Dim so2, no2, co, co2, hcl, hf, o2, nmvoc, total_pm, opacity As String
        '-- START TIMER --
        Label9.Text = DateTime.Now.ToString("dd MM yyyy")
        ' "hh" is a 12-hour clock with no AM/PM marker.
        Label10.Text = DateTime.Now.ToString("hh:mm:ss")
        Dim res As String = ""

        '-- CHECK reading TABLE AND SEND DATA TO ONLINE SERVER --
        Dim mySelectQuery As String = "SELECT * FROM reading WHERE stack_id <> '' AND read_date > '0000-00-00' AND read_time IS NOT NULL ORDER BY READING_ID LIMIT 20;"
        Dim myReader As MySqlDataReader
        Dim myDA As New MySqlDataAdapter
        Dim myCommand As New MySqlCommand

        myCommand.CommandText = mySelectQuery
        myCommand.Connection = Form2.SQLConnection
        myDA.SelectCommand = myCommand

        ' The reader keeps SQLConnection busy until the Finally closes it, so the log insert and
        ' delete below must run on the separate SQLConnection2.
        myReader = myCommand.ExecuteReader

        Try
            While myReader.Read
                ' Rows missing any of these four fields are skipped and never deleted. The query leaves
                ' them out, as it does rows whose zero date can't be read, so they don't fill the
                ' 20-row limit.
                If myReader("reading_id").ToString <> "" And myReader("stack_id").ToString <> "" And myReader("read_date").ToString <> "" And myReader("read_time").ToString <> "" Then

                    readingid = myReader("reading_id").ToString
                    factoryid = myReader("factory_id").ToString
                    stackid = myReader("stack_id").ToString
                    readdate = myReader("read_date").ToString
                    ' Reformats whatever date text the driver returns as yyyy-MM-dd. Text that
                    ' can't be parsed throws here, which ends the tick through the Finally and
                    ' sends no later rows.
                    readdate = Convert.ToDateTime(readdate).ToString("yyyy-MM-dd")
                    readtime = myReader("read_time").ToString


                    total_pm = myReader("total_pm").ToString
                    'data checking (empty data should not pass to online server)
                    If (myReader("total_pm").ToString = "0") Then
                        total_pm = ""
                    End If

                    total_pm = myReader("total_pm").ToString
                    'data checking (empty data should not pass to online server)
                    If (myReader("total_pm").ToString = "0") Then
                        total_pm = ""
                    End If

                    ' Only the exact text "0" is blanked; a value that renders as "0.0" or "0.00"
                    ' is sent unchanged.
                    so2 = myReader("so2").ToString
                    If (myReader("so2").ToString = "0") Then
                        so2 = ""
                    End If

                    no2 = myReader("no2").ToString
                    If (myReader("no2").ToString = "0") Then
                        no2 = ""
                    End If

                    hcl = myReader("hcl").ToString
                    If (myReader("hcl").ToString = "0") Then
                        hcl = ""
                    End If

                    hf = myReader("hf").ToString
                    If (myReader("hf").ToString = "0") Then
                        hf = ""
                    End If

                    co = myReader("co").ToString
                    If (myReader("co").ToString = "0") Then
                        co = ""
                    End If

                    co2 = myReader("co2").ToString
                    If (myReader("co2").ToString = "0") Then
                        co2 = ""
                    End If

                    o2 = myReader("o2").ToString
                    If (myReader("o2").ToString = "0") Then
                        o2 = ""
                    End If

                    nmvoc = myReader("nmvoc").ToString
                    If (myReader("nmvoc").ToString = "0") Then
                        nmvoc = ""
                    End If

                    opacity = myReader("opacity").ToString
                    If (myReader("opacity").ToString = "0") Then
                        opacity = ""
                    End If

                    ' Joins fifteen fields with '|', with factory_id last. Blanked values leave
                    ' adjacent pipes, e.g. total_pm "3", so2 "0" and no2 "12.5" give
                    ' "...|3||12.5|...".
                    all = readingid + "|" + stackid + "|" + readdate + "|" + readtime + "|" + total_pm + "|" + so2 + "|" + no2 + "|" + hcl + "|" + hf + "|" + co + "|" + co2 + "|" + o2 + "|" + nmvoc + "|" + opacity + "|" + factoryid
                    ' ASCII encoding turns any non-ASCII character into '?' before the Base64
                    ' step.
                    MsgtoByte = System.Text.Encoding.ASCII.GetBytes(all)
                    encode = Convert.ToBase64String(MsgtoByte)

                    ' Any reply except the sentinel, including an error text from the server,
                    ' counts as delivered, and the row is logged and deleted below.
                    res = Send_Data(encode)

                    'check data upload status
                    If res = "Fail to connect" Then
                        Label_debug.Text = "Fail to connect"
                        Exit While
                    End If

                    Using com As MySqlCommand = Form2.SQLConnection2.CreateCommand()
                        'insert to log database
                        com.CommandText = "INSERT INTO reading_log (reading_id, factory_id, stack_id, read_date, read_time, so2, no2, co, co2, hcl, hf, o2, nmvoc, total_pm, opacity, log_timeCreated, log_error) " + _
                        " VALUES (@reading_id, @factory_id, @stack_id, @read_date, @read_time, @so2, @no2, @co, @co2, @hcl, @hf, @o2, @nmvoc, @total_pm, @opacity, Now(), @log_error);"
                        com.Parameters.AddWithValue("@reading_id", readingid)
                        com.Parameters.AddWithValue("@factory_id", myReader("factory_id").ToString)
                        com.Parameters.AddWithValue("@stack_id", stackid)
                        com.Parameters.AddWithValue("@read_date", readdate)
                        com.Parameters.AddWithValue("@read_time", readtime)
                        com.Parameters.AddWithValue("@so2", so2)
                        com.Parameters.AddWithValue("@no2", no2)
                        com.Parameters.AddWithValue("@co", co)
                        com.Parameters.AddWithValue("@co2", co2)
                        com.Parameters.AddWithValue("@hcl", hcl)
                        com.Parameters.AddWithValue("@hf", hf)
                        com.Parameters.AddWithValue("@o2", o2)
                        com.Parameters.AddWithValue("@nmvoc", nmvoc)
                        com.Parameters.AddWithValue("@total_pm", total_pm)
                        com.Parameters.AddWithValue("@opacity", opacity)
                        ' The server's reply is stored as log_error, so each log entry records
                        ' what the endpoint answered for that row.
                        com.Parameters.AddWithValue("@log_error", res)
                        Dim rowsAffected As Integer = com.ExecuteNonQuery()

                        'delete data from reading table
                        com.Parameters.Clear()
                        ' Runs only after the log insert returns, so a row whose insert throws
                        ' stays in reading.
                        com.CommandText = "DELETE FROM reading WHERE reading_id = @reading_id;"
                        com.Parameters.AddWithValue("@reading_id", readingid)
                        Dim del As Integer = com.ExecuteNonQuery()
                        Label_debug.Text = "Insert (" + readingid + ") = " + CType(rowsAffected, String) + ", delete = " + CType(del, String)
                    End Using

                    ' Overwrites the text Send_Data appended to Label11, and shows the raw
                    ' read_date and read_time rather than the reformatted date.
                    Label11.Text = myReader("read_date").ToString + " " + myReader("read_time").ToString + " - " + res
                End If
            End While

        Finally
            ' ** CLOSE MYREADER **
            myReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Starts uploads and toggles the buttons so only the stop action is enabled.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Timer1.Enabled = True
        Button1.Enabled = False
        Button2.Enabled = True
    End Sub

    ''' <summary>
    ''' Same end state as a connection drop in ConnectionStatus: timer off, only Button1 enabled.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Timer1.Enabled = False
        Button1.Enabled = True
        Button2.Enabled = False
    End Sub

    ''' <summary>
    ''' Stops, unhooks and disposes the monitor before Application.Exit ends the whole program, not
    ''' just this form.
    ''' </summary>
    Private Sub Form4_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        _checkInternetConnection.StopMonitoring()
        RemoveHandler _checkInternetConnection._ConnectionStatus, AddressOf ConnectionStatus
        _checkInternetConnection.Dispose()
        System.Windows.Forms.Application.Exit()
    End Sub
End Class
