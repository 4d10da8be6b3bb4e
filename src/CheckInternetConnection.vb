Imports System.Net
Imports System.Threading

Public Class CheckInternetConnection
    Implements IDisposable

    Private _TimeX As System.Windows.Forms.Timer
    Private _pingThread As Thread
    Private _IPhost As String = "www.google.com"
    Private _PingResult As Boolean = False

    Private _Stopped As Boolean = False
    Public Event _ConnectionStatus(ByVal Status As Boolean)

    Public Sub New()
        _pingThread = New Thread(AddressOf PingInternetConnection)
        _pingThread.Priority = ThreadPriority.Lowest
        _pingThread.IsBackground = True
        AddHandler _ConnectionStatus, AddressOf ConnectionStatus
    End Sub
    Public Sub New(ByVal IPHOST As String)
        Me.New()
        _IPhost = IPHOST
    End Sub

    Public Sub StartMonitoring()

        If Not _pingThread.IsAlive Then
            ' A thread runs once, so a monitor that has been stopped starts on a new one.
            If _pingThread.ThreadState <> Threading.ThreadState.Unstarted Then _pingThread = New Thread(AddressOf PingInternetConnection) With {.Priority = ThreadPriority.Lowest, .IsBackground = True}
            _pingThread.Start()
            _Stopped = False

        End If

    End Sub

    Public Sub StopMonitoring()

        If _pingThread.IsAlive Then
            _Stopped = True
            _pingThread.Abort()
        End If

    End Sub

    Public Sub PingInternetConnection()
        ' A failed DNS lookup or ping must not end the worker, so errors carry on at the next
        ' statement.
        On Error Resume Next
        Dim Ping As Net.NetworkInformation.Ping
        Dim Status As Net.NetworkInformation.IPStatus

        While True
            Ping = New Net.NetworkInformation.Ping
            ' A 100 ms pause gives about ten checks a second.
            Thread.Sleep(100)

            ' Without any network connection, DNS and ping are skipped and offline is reported.
            If My.Computer.Network.IsAvailable Then
                ' A lookup or ping that fails leaves the status Unknown, which reports offline.
                Status = Net.NetworkInformation.IPStatus.Unknown
                Status = Ping.Send(Dns.GetHostEntry(_IPhost).HostName).Status
                If Status = System.Net.NetworkInformation.IPStatus.Success Then
                    _PingResult = True

                Else
                    _PingResult = False
                End If
            Else
                _PingResult = False
            End If

            ' The loop never ends on its own, so it disposes the ping and unhooks the handler once
            ' an abort has been requested (the state also holds Background).
            If (_pingThread.ThreadState And Threading.ThreadState.AbortRequested) = Threading.ThreadState.AbortRequested Then

                Ping.Dispose()
                RemoveHandler _ConnectionStatus, AddressOf ConnectionStatus
                Exit While
            End If


            ' Raised on the worker thread, not the UI thread, so Windows Forms handlers must
            ' marshal with Invoke before touching controls.
            RaiseEvent _ConnectionStatus(_PingResult)
            Ping.Dispose()
        End While

    End Sub

    Public Sub ConnectionStatus(ByVal Status As Boolean)

    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

            _pingThread.Abort()
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
