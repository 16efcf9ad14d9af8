Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Each message is one blocking send followed by a wait for a single reply.
''' </summary>
Public Class GameServerClient
    Private address As System.Net.IPAddress
    Private port As Integer
    Private rdata As String

    Public Event Connected()
    Public Event DataArrival(ByVal bytesTotal As Integer)
    Public Event Closed()
    Public Event Err(ByVal Discription As String)

    Public RemoteHost As String = ""    'IPアドレス
    Public RemotePort As Int16 = 0      'リモートポート

    Public Sub Connect(ByVal servername As String, ByVal port As Int16)

        Dim tempSocket As Socket = Nothing

        Try
            Dim he As IPHostEntry = Nothing
            he = Dns.GetHostEntry(servername)


            ' Try to connect to each address.
            For Each address In he.AddressList

                ' Create a TCP/IP socket.
                Dim ep As New IPEndPoint(address, port)
                ' The first address that accepts the connection is kept, and Connected is
                ' raised before returning.
                tempSocket = New Socket(ep.AddressFamily, SocketType.Stream, ProtocolType.Tcp)
                ' Connect the socket to the server. A refusal moves on to the next address; the last
                ' address's failure is reported below.
                Try
                    tempSocket.Connect(ep)
                Catch er As SocketException When address IsNot he.AddressList(he.AddressList.Length - 1)
                    tempSocket.Close()
                    Continue For
                End Try
                If tempSocket.Connected Then
                    ' The previous request's connection is closed before it is replaced.
                    If sock IsNot Nothing Then
                        sock.Close()
                    End If
                    sock = tempSocket
                    RemoteHost = servername
                    svrName = RemoteHost
                    RemotePort = port
                    RaiseEvent Connected()
                    Return
                End If
            Next
        Catch er As SocketException
            ' Inform the user that a socket exception has occurred.
            If tempSocket IsNot Nothing Then
                tempSocket.Close()
            End If
            ' Connection failures are reported only through Err and are never thrown to the
            ' caller.
            RaiseEvent Err(er.Message)
        End Try

    End Sub

    '接続を切断するsub
    Public Sub Close()

        If sock IsNot Nothing Then
            sock.Close()
            ' SendData after this reports "socket Error" instead of using the closed socket.
            sock = Nothing
        End If

    End Sub

    'データの送信
    Public Sub SendData(ByVal sdata As String)
    
        Try
            ' Both the request and the reply use Shift-JIS.
            Dim shiftJis As Encoding = Encoding.GetEncoding("shift_jis")
            ' Encode the data string into a byte array.
            Dim msg As [Byte]() = shiftJis.GetBytes(sdata)

            ' Nothing is sent unless a connection exists.
            If sock Is Nothing Then
                RaiseEvent Err("socket Error")
                Exit Sub
            End If

            sock.Send(msg, msg.Length(), SocketFlags.None)

            ' At most 256 bytes of the reply are read per call, and anything beyond that stays
            ' in the socket.
            Dim bytes As Byte() = New [Byte](255) {}

            ' The wait is 10 seconds. A timeout raises SocketException, which is reported
            ' through Err.
            sock.ReceiveTimeout = 10000

            Dim nbyte As Integer = sock.Receive(bytes, bytes.Length, SocketFlags.None)

            ' Zero bytes means the peer closed the connection; rdata then keeps the previous
            ' reply and no event is raised.
            If nbyte > 0 Then
                rdata = shiftJis.GetString(bytes, 0, nbyte)
                RaiseEvent DataArrival(nbyte)
            End If
        Catch er As Sockets.SocketException
            ' Inform the user that a socket exception has occurred.
            RaiseEvent Err(er.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the most recent reply, which each successful SendData replaces.
    ''' </summary>
    Public Sub GetData(ByRef strBuf As String)
        strBuf = rdata
    End Sub
End Class
