Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>Starts the match server stand-in on this machine's port 80 for the network tests.</summary>
Public Class MatchServerFixture
    Implements IDisposable
    ''' <summary>
    ''' The fixture owns this process, and xUnit disposes the fixture after the class's last test,
    ''' which kills the server.
    ''' </summary>
    Private ReadOnly server As Process

    Public Sub New()
        ' MatchServer.exe runs under mono from the test output folder with no argument, so its
        ' Main falls back to port 80, the port that Request and ServerUrl assume.
        server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MatchServer.exe") & """") With {.UseShellExecute = False})
        ' Polls until the server answers. While nothing listens, Request catches the
        ' SocketException and returns "". Traced through Answer, "PO0:0:9" names no player and
        ' payload 9 falls to Case Else, giving "NG0:", which is not empty. WaitFor throws
        ' TimeoutException after 30 seconds.
        WaitFor(Function() Request("PO0:0:9") <> "")
    End Sub

    ''' <summary>What the other player's program sends: one request line, and the reply's body.</summary>
    Public Shared Function Request(ByVal command As String) As String
        Try
            Using client As New TcpClient("localhost", 80)
                Dim line = Encoding.GetEncoding("shift_jis").GetBytes("GET " & NetworkTests.ServerUrl & "?CMD=" & command & vbCrLf)
                client.GetStream().Write(line, 0, line.Length)
                Dim reply = New StreamReader(client.GetStream(), Encoding.GetEncoding("shift_jis")).ReadToEnd()
                Return reply.Split({"<BODY>", "</BODY>"}, StringSplitOptions.None)(1)
            End Using
        Catch ex As SocketException
            Return ""
        End Try
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
    End Sub
End Class

''' <summary>
''' The class fixture gives all these tests one server, so players and ids from one test remain for
''' the next. The tests therefore use the ids that Register returns, not fixed numbers.
''' </summary>
Public Class NetworkTests
    Implements IClassFixture(Of MatchServerFixture)
    Public Const ServerUrl As String = "http://localhost/tiny_cgi/Igo/IgoMatch02.php"

    Private Shared Function Register(ByVal name As String) As String
        ' Sends C1 with id 0, the name in the partner field and 初段 as payload. A reply of
        ' "OK5:登録完" splits to "OK5", and Substring(2) leaves "5".
        Return MatchServerFixture.Request("C10:" & name & ":初段").Split(":"c)(0).Substring(2)
    End Function

    <Fact>
    Public Sub LobbyRegistersChoosesAndAgreesOnAHandicap()
        ' As a finished game leaves it.
        G_STATUS = 3
        Dim main As New Igoclub()
        main.Show()
        main.Taikyoku.PerformClick()
        OpenForm(Of Kifusentaku)().Command4.PerformClick()
        Dim lobby = OpenForm(Of EntryFm)()
        lobby.txtSvrName.Text = ServerUrl
        lobby.cmdConnect.PerformClick()
        Dim bob = Register("Bob")
        lobby.txtMyname.Text = "Alice"
        lobby.Dcl_Talent.SelectedIndex = 7
        lobby.Entry.PerformClick()
        ' Bob must appear in Alice's list in the server's C2 form, "<id> <name> <rank>", before he
        ' can be chosen.
        WaitFor(Function() lobby.lstComp.Items.Cast(Of String)().Contains(bob & " Bob 初段"))
        ' Releasing the button with no player chosen asks for one and leaves the polling running.
        lobby.lstComp.SelectedIndex = -1
        ' With nothing selected, releasing FightPerson only shows the prompt, and the poll timer
        ' must stay on.
        Assert.Equal({"対戦相手を選択して下さい。"}, MessagesOf(Sub() PressAndReleaseOn(lobby.FightPerson)))
        Assert.True(lobby.polTimer.Enabled)
        lobby.lstComp.SelectedItem = bob & " Bob 初段"
        Assert.Equal({"ハンディ条件決めてください"}, MessagesOf(Sub() PressAndReleaseOn(lobby.FightPerson)))
        Assert.Equal("Bob", lobby.txtYrname.Text)
        ' Alice's C3 queued a C4 for Bob with her name and rank. His poll dequeues it before
        ' anything else, which shows that Dcl_Talent index 7 was sent as 初段.
        Assert.Equal("C4" & myID & ":Alice 初段", MatchServerFixture.Request("PO" & bob & ":" & myID & ":2"))

        lobby.Dcl_Handy.SelectedIndex = 1
        lobby.Option6.Checked = True
        lobby.cmdTxtSend.PerformClick()
        ' The handicap reaches Bob through the server's relay branch, which queues cmd, sender id,
        ' ":" and payload for the partner.
        Assert.Equal("C5" & myID & ":0*2*タイ", MatchServerFixture.Request("PO" & bob & ":" & myID & ":2"))
        ' Bob's acceptance is relayed the same way into Alice's queue. Her next poll must enable
        ' cmdStart and log the agreement.
        MatchServerFixture.Request("OK" & bob & ":" & myID & ":受入")
        WaitFor(Function() lobby.cmdStart.Enabled)
        Assert.Contains("R:対局条件了解", lobby.lstLog.Items.Cast(Of String)())
        lobby.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub LobbyRefusesAnEmptyNameASpacedNameAndNoChoice()
        Dim lobby As New EntryFm()
        lobby.Show()
        Assert.Equal({"名前を入力して下さい。"}, MessagesOf(Sub() ClickOn(lobby.Entry)))
        lobby.txtMyname.Text = "A B"
        lobby.Dcl_Talent.SelectedIndex = 3
        Assert.Equal({"名前のスペースを取って下さい"}, MessagesOf(Sub() ClickOn(lobby.Entry)))
        Assert.Equal({"対戦相手を選択して下さい。"}, MessagesOf(Sub() PressAndReleaseOn(lobby.FightPerson)))
        lobby.Close()
    End Sub

    <Fact>
    Public Sub BoardDropsAReplyThatArrivesInTwoParts()
        ' A server on another loopback address that sends its reply in two parts.
        Dim listener As New TcpListener(IPAddress.Parse("127.0.0.2"), 80)
        listener.Start()
        Dim serving = Threading.Tasks.Task.Run(
            Sub()
                Using peer = listener.AcceptTcpClient()
                    Dim line = New StreamReader(peer.GetStream(), Encoding.GetEncoding("shift_jis")).ReadLine()
                    For Each part In {"<HTML><BODY>OK2:", "了解</BODY></HTML>"}
                        Dim bytes = Encoding.GetEncoding("shift_jis").GetBytes(part)
                        peer.GetStream().Write(bytes, 0, bytes.Length)
                        Threading.Thread.Sleep(500)
                    Next
                End Using
            End Sub)
        URL = "http://127.0.0.2/tiny_cgi/Igo/IgoMatch02.php"
        svrName = "127.0.0.2"
        G_HANDY = 0
        G_HandyOp = 1
        Dim board As New Taikyoku()
        ' Closes any message boxes shown while the board starts. The click comes only after Timer1
        ' stops.
        MessagesOf(Sub()
                       board.Show()
                       WaitFor(Function() Not board.Timer1.Enabled)
                   End Sub)
        ClickOn(board.Image1(0))
        serving.Wait()
        listener.Stop()
        Assert.Equal(19, Ists(0))
        board.Close()
    End Sub

    <Fact>
    Public Sub MovesCrossTheServerCaptureBothWaysAndAFoulIsRegistered()
        Dim alice = Register("Alice"), bob = Register("Bob")
        ' C3 pairs the two players. Bob's poll then removes the queued C4, so his later polls
        ' return Alice's moves.
        MatchServerFixture.Request("C3" & alice & ":" & bob)
        MatchServerFixture.Request("PO" & bob & ":" & alice & ":2")
        URL = ServerUrl
        svrName = "localhost"
        myID = alice
        hisID = bob
        G_STATUS = 2
        G_HANDY = 0
        G_HandyOp = 1
        Dim board As New Taikyoku()
        Assert.Equal({"開始してください"}, MessagesOf(Sub()
                                                        board.Show()
                                                        WaitFor(Function() board.Text4.Text = "先番開始してください。" AndAlso Not board.Timer1.Enabled)
                                                    End Sub))
        Dim received As New List(Of String)
        ' Each turn clicks black's point, reads Alice's move through Bob's poll, and answers as
        ' Bob with C0. The first answer carries move number 2, the next one 4.
        Dim play = Sub(point As Integer, reply As String)
                       ClickOn(board.Image1(point))
                       received.Add(MatchServerFixture.Request("PO" & bob & ":" & alice & ":2"))
                       MatchServerFixture.Request("C0" & bob & ":" & alice & ":" & (received.Count * 2) & "*" & reply)
                       ' "1501" gives (1 − 1) * 19 + (&H15 − 20) = 1, and "1503" gives 2 * 19 + 1
                       ' = 39. The wait lasts until that white stone is on the board.
                       Dim index = (CInt("&H" & reply.Substring(2)) - 1) * 19 + (CInt("&H" & reply.Substring(0, 2)) - 20)
                       WaitFor(Function() Ists(index) <> 0)
                   End Sub
        ' White (the other side) surrounds black's stone at column 2, row 2 (index 20) and takes it.
        For Each pair In {(20, "1501"), (100, "1402"), (101, "1602"), (102, "1503")}
            play(pair.Item1, pair.Item2)
        Next
        Assert.Equal("C0" & alice & ":1*0202", received(0))
        Assert.Equal(0, Ists(20))
        Assert.Equal("1", board.Text2.Text)

        ' Black surrounds white's stone at index 21 and takes it, then plays into the corner white closed.
        For Each pair In {(2, "2612"), (22, "2513"), (40, "2310"), (20, "220F")}
            play(pair.Item1, pair.Item2)
        Next
        Assert.Equal(0, Ists(21))
        Assert.Equal("1", board.Text3.Text)
        ' White's replies "2612" and "2513" land on 341 and 359, the only neighbours of corner
        ' 360, so black's stone there has no liberty.
        Assert.Equal({"禁じ手です。負け"}, MessagesOf(Sub() ClickOn(board.Image1(360))))
        File.WriteAllText(Path.Combine(Global.WebIgo30SW.My.MyProject.Application.Info.DirectoryPath, "Kifuidx4"), "")
        PressAndReleaseOn(board.cmdReg)
        OpenForm(Of Touroku)().Close()
        ' 16 moves, 2 captures and the foul, then FFFF. It ends with black's retake at 20, white's
        ' stone from 21 in the white band (3 + 57), white's last move and black's stone in the corner.
        Assert.Equal(19 * 4 + 4, KifuRec.Length)
        Assert.EndsWith("02023C02220F1313FFFF", KifuRec)
    End Sub
End Class
