Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Class GoBoardTests
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test starts with a fresh board and empty
    ''' lists, and so does each extra instance made inside a test.
    ''' </summary>
    Private WithEvents board As New GoBoard()
    Private ReadOnly taken As New List(Of Short)
    Private ReadOnly fouls As New List(Of Short)

    ''' <summary>
    ''' For each of count taken stones, the handler calls Gets(0, 0). The tests read each returned
    ''' value as the point of one taken stone.
    ''' </summary>
    Private Sub board_getReady(ByRef count As Short) Handles board.getReady
        For i = 1 To count
            taken.Add(board.Gets(0, 0))
        Next
    End Sub

    ''' <summary>
    ''' The tests expect 1 here for a stone without liberties and 2 for an immediate ko retake.
    ''' </summary>
    Private Sub board_doHansoku(ByRef e As Short) Handles board.doHansoku
        fouls.Add(e)
    End Sub

    ''' <summary>
    ''' In these tests colour 0 is black and 1 is white. A last argument of 0 is a normal move, and
    ''' 1 is used for corrections.
    ''' </summary>
    Private Sub Play(ByVal color As Short, ParamArray points As Short())
        For Each point In points
            board.Adds(point, color, 0)
        Next
    End Sub

    <Fact>
    Public Sub SurroundedStonesAreTakenAlone()
        Play(1, 20)
        Play(0, 1, 19, 21, 39)
        Assert.Equal({20S}, taken)
        Play(1, 100, 101)
        ' The six black stones close every liberty of the white pair 100–101, so both go in one
        ' move.
        Play(0, 81, 82, 99, 102, 119, 120)
        Assert.Equal({20S, 100S, 101S}, taken.OrderBy(Function(p) p))
        Assert.Empty(fouls)
    End Sub

    <Fact>
    Public Sub MoveWithoutLibertyIsAFoulUnlessItCaptures()
        Play(0, 1, 19, 21, 39)
        ' White 20 has no liberty and takes nothing, so it is a foul and nothing is reported
        ' taken.
        Play(1, 20)
        Assert.Equal({1S}, fouls)
        Assert.Empty(taken)
    End Sub

    <Fact>
    Public Sub RetakingAKoAtOnceIsAFoulButNotAfterAMoveElsewhere()
        Play(0, 1, 19, 39)
        Play(1, 2, 22, 40, 20)
        ' Black 21 takes white 20 and is left with 20 as its only liberty, so white's immediate
        ' retake is foul 2. After white 200 elsewhere, the retake takes 21 with no foul, although
        ' white moved twice.
        Play(0, 21)
        Assert.Equal({20S}, taken)
        Play(1, 20)
        Assert.Equal({2S}, fouls)

        Dim other As New GoBoardTests()
        other.Play(0, 1, 19, 39)
        other.Play(1, 2, 22, 40, 20)
        other.Play(0, 21)
        other.Play(1, 200)
        other.Play(1, 20)
        Assert.Equal({20S, 21S}, other.taken)
        Assert.Empty(other.fouls)
    End Sub

    <Fact>
    Public Sub UndoneStonesRaiseNothingAndFreeTheirPoint()
        Play(0, 1, 19, 21, 39)
        ' Putting white 20 back with flag 1 raises neither a foul nor a capture. Gets(20, 1)
        ' removes it and returns 20, and black can then play there.
        board.Adds(20, 1, 1)
        Assert.Empty(fouls)
        Assert.Empty(taken)
        Assert.Equal(20S, board.Gets(20, 1))
        Play(0, 20)
        Assert.Empty(fouls)
        Assert.Empty(taken)
    End Sub

    <Fact>
    Public Sub OneMoveTakesTwoGroupsOfTheSameSizeWhole()
        ' A white pair elsewhere holds the first group id, so the pairs at 2-21 and 41-42 get ids 2 and 3.
        Play(1, 300, 301, 2, 21, 41, 42)
        Play(0, 1, 3, 20, 22, 23, 43, 60, 61)
        Assert.Empty(taken)
        Play(0, 40)
        ' Black 40 fills the last liberty of both pairs, and all four stones are reported.
        Assert.Equal({2S, 21S, 41S, 42S}, taken.OrderBy(Function(p) p))
    End Sub

    <Fact>
    Public Sub StoneBesideAGroupOnTwoSidesTakesOneLibertyAndGivesItBack()
        ' White 21-22-41 keeps the liberties 40 and 60; a lone white stone at 39 is the first neighbor of 40.
        Play(1, 21, 22, 41, 39)
        Play(0, 20, 2, 3, 23, 42)
        Play(0, 40)
        Assert.Empty(taken)
        ' Gets(40, 1) removes black 40, after which 40 must count as a liberty again. Black 60 and
        ' then 40 take the three stones.
        board.Gets(40, 1)
        Play(0, 60)
        Assert.Empty(taken)
        Play(0, 40)
        Assert.Equal({21S, 22S, 41S}, taken.OrderBy(Function(p) p))
    End Sub

    <Fact>
    Public Sub UndoingAStoneLeavesTheRestOfItsGroupWithItsLiberties()
        ' The undone end of a three-stone line leaves a group of two, which one white stone does not take.
        Play(0, 0, 1, 2)
        ' Removing black 2 leaves the group 0–1 with liberties 2, 19 and 20. White 19 alone leaves
        ' it alive, while 20 and 2 take it.
        board.Gets(2, 1)
        Play(1, 19)
        Assert.Empty(taken)
        Play(1, 20, 2)
        Assert.Equal({0S, 1S}, taken.OrderBy(Function(p) p))

        ' The undone stone between 39 and 41 had two empty sides: the two stones keep 7 liberties.
        Dim other As New GoBoardTests()
        other.Play(0, 39, 41, 40)
        other.board.Gets(40, 1)
        other.Play(1, 38, 20, 22, 42, 60)
        Assert.Empty(other.taken)
    End Sub

    <Fact>
    Public Sub TakingAndCorrectingOverAndOverKeepsFindingGroups()
        ' White takes the black pair in the corner, and the correction puts it back, 250 times.
        Play(0, 0, 1)
        Play(1, 19, 20)
        For i = 1 To 250
            Play(1, 2)
            ' Each round must add exactly two taken stones, even after the corrections before it.
            Assert.Equal(2 * i, taken.Count)
            board.Adds(0, 0, 1)
            board.Adds(1, 0, 1)
            board.Gets(2, 1)
        Next
        Assert.Empty(fouls)
    End Sub
End Class

Public Class TerritoryCalculatorTests
    Private WithEvents calculator As New TerritoryCalculator()
    Private result As String

    Private Sub calculator_calcReady(ByRef win As Short, ByRef count As Short) Handles calculator.calcReady
        result = "win " & win & " by " & count
    End Sub

    Private Sub calculator_dameExist(ByRef ind As Short, ByRef flag As Short) Handles calculator.dameExist
        result = "dame " & ind & " flag " & flag
    End Sub

    Private Function Count(ByVal blackColumn As Integer, ByVal whiteColumn As Integer, ParamArray marks As (Integer, Byte)()) As String
        ' Ists is the shared board array, where 17 marks black and 18 white, as in the record
        ' tests. All other points start at 0.
        Array.Clear(Ists, 0, Ists.Length)
        For row = 0 To 18
            Ists(row * 19 + blackColumn) = 17
            Ists(row * 19 + whiteColumn) = 18
        Next
        For Each mark In marks
            Ists(mark.Item1) = mark.Item2
        Next
        calculator.Calc(Nothing)
        Return result
    End Function

    ''' <summary>
    ''' White's 171 points against black's 152 give win 1, which is white, by 19.
    ''' </summary>
    <Fact>
    Public Sub WalledBoardGivesTheWinnerAndMargin()
        ' Black holds 8 x 19 points, white 9 x 19.
        Assert.Equal("win 1 by 19", Count(8, 9))
    End Sub

    <Fact>
    Public Sub OpenPointBetweenTheSidesIsReportedAsDame()
        ' Column 9 touches both walls. The calculator reports its first point, index 9, with flag
        ' 0 instead of a result.
        Assert.Equal("dame 9 flag 0", Count(8, 10))
    End Sub

    ''' <summary>
    ''' A dead stone counts for the side around it: 153 against 171 gives 18, and 152 against 172
    ''' gives 20.
    ''' </summary>
    <Fact>
    Public Sub DeadStoneMovesAPointBetweenTheSides()
        ' A white stone marked dead in black's area, then a black one in white's area.
        Assert.Equal("win 1 by 18", Count(8, 9, (9 * 19 + 3, 22)))
        Assert.Equal("win 1 by 20", Count(8, 9, (9 * 19 + 14, 21)))
    End Sub
End Class

Public Class GameServerClientTests
    Private WithEvents client As New GameServerClient()
    Private ReadOnly events As New List(Of String)

    Private Sub client_DataArrival(ByVal bytesTotal As Integer) Handles client.DataArrival
        Dim reply As String = ""
        client.GetData(reply)
        events.Add("data " & reply)
    End Sub

    Private Sub client_Err(ByVal Discription As String) Handles client.Err
        events.Add("error")
    End Sub

    <Fact>
    Public Sub ReplyFromTheServerArrivesAsData()
        Dim listener As New TcpListener(IPAddress.Loopback, 28080)
        listener.Start()
        Dim serving = Threading.Tasks.Task.Run(
            Sub()
                Using peer = listener.AcceptTcpClient()
                    Dim line = New IO.StreamReader(peer.GetStream(), Encoding.GetEncoding("shift_jis")).ReadLine()
                    ' The peer echoes the request line inside body tags, so the single data event
                    ' must hold the whole reply, tags included.
                    Dim reply = Encoding.GetEncoding("shift_jis").GetBytes("<BODY>" & line & " 了解</BODY>")
                    peer.GetStream().Write(reply, 0, reply.Length)
                End Using
            End Sub)
        client.Connect("127.0.0.1", 28080)
        client.SendData("GET /?CMD=PO1:2:0" & vbCrLf)
        serving.Wait()
        listener.Stop()
        Assert.Equal({"data <BODY>GET /?CMD=PO1:2:0 了解</BODY>"}, events)
    End Sub

    <Fact>
    Public Sub FailuresAreReportedNotThrown()
        ' With sock cleared, SendData fails, and so does Connect to a port with no listener. Each
        ' failure must raise Err once instead of throwing.
        sock = Nothing
        client.SendData("GET /" & vbCrLf)
        client.Connect("127.0.0.1", 28081)
        Assert.Equal({"error", "error"}, events)
    End Sub
End Class
