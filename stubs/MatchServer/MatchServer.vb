' Stand-in for the match server (a game's server, not to be had here). It answers the requests that
' EntryFm and Taikyoku send, "GET <url>?CMD=<cmd><myID>:<hisID>[:<payload>]", one line each on a new
' connection, with "<BODY><cmd><id>:<payload></BODY>" in Shift-JIS, and relays the players' messages.
' It listens on this machine's loopback only, on port 80 or the port given as its argument.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module MatchServer
    Private Class Player
        Public Name, Rank As String
        Public Partner As String = ""
        Public ReadOnly Messages As New Queue(Of String)
    End Class

    Private ReadOnly players As New Dictionary(Of String, Player)
    Private lastId As Integer
    Private ReadOnly shiftJis As Encoding = Encoding.GetEncoding("shift_jis")

    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 80)
        For Each address In {IPAddress.Loopback, IPAddress.IPv6Loopback}
            Dim listener As New TcpListener(address, port)
            listener.Start()
            Dim accepting As New Thread(Sub() Accept(listener)) With {.IsBackground = True}
            accepting.Start()
        Next
        Console.WriteLine("match server on port " & port)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Sub Accept(ByVal listener As TcpListener)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim serving As New Thread(Sub() Serve(client)) With {.IsBackground = True}
            serving.Start()
        Loop
    End Sub

    ''' <summary>One request a connection; a connection that sends nothing is dropped after a while.</summary>
    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Try
                client.ReceiveTimeout = 60000
                Dim line As String = New StreamReader(client.GetStream(), shiftJis).ReadLine()
                If line Is Nothing OrElse Not line.Contains("?CMD=") Then Return
                Dim reply As Byte() = shiftJis.GetBytes("<HTML><BODY>" & Answer(line.Substring(line.IndexOf("?CMD=") + 5)) & "</BODY></HTML>")
                client.GetStream().Write(reply, 0, reply.Length)
            Catch ex As IOException
            End Try
        End Using
    End Sub

    Private Function Answer(ByVal request As String) As String
        Dim cmd As String = request.Substring(0, Math.Min(2, request.Length))
        Dim fields As String() = request.Substring(cmd.Length).Split({":"c}, 3)
        Dim myId As String = fields(0)
        Dim hisId As String = If(fields.Length > 1, fields(1), "")
        Dim payload As String = If(fields.Length > 2, fields(2), "")
        SyncLock players
            Dim caller As Player = Nothing
            players.TryGetValue(myId, caller)
            Select Case cmd
                Case "C1"
                    lastId += 1
                    players(CStr(lastId)) = New Player With {.Name = hisId, .Rank = payload}
                    Return "OK" & lastId & ":登録完"
                Case "PO"
                    If caller IsNot Nothing AndAlso caller.Messages.Count > 0 Then Return caller.Messages.Dequeue()
                    Dim others = players.Where(Function(p) p.Key <> myId AndAlso p.Value.Partner = "").ToList()
                    Select Case Val(payload)
                        Case 0
                            Return "OK" & myId & ":" & If(others.Count > 0, "対局可", "待機")
                        Case 1
                            Return "C2" & myId & ":" & String.Join(";", others.Select(Function(p) p.Key & " " & p.Value.Name & " " & p.Value.Rank))
                        Case Else
                            Return "NG" & If(caller IsNot Nothing, caller.Partner, hisId) & ":"
                    End Select
                Case "C3"
                    Dim chosen As Player = Nothing
                    If caller Is Nothing OrElse hisId = myId OrElse Not players.TryGetValue(hisId, chosen) OrElse chosen.Partner <> "" Then
                        Return "NG" & myId & ":対局中"
                    End If
                    caller.Partner = hisId
                    chosen.Partner = myId
                    chosen.Messages.Enqueue("C4" & myId & ":" & caller.Name & " " & caller.Rank)
                    Return "C4" & hisId & ":" & chosen.Name & " " & chosen.Rank
                Case Else
                    Dim partner As Player = Nothing
                    If players.TryGetValue(hisId, partner) Then partner.Messages.Enqueue(cmd & myId & ":" & payload)
                    If cmd = "FL" Then players.Remove(myId)
                    Return "OK" & hisId & ":了解"
            End Select
        End SyncLock
    End Function
End Module
