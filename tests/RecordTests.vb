Imports System.IO

Public Class RecordTests
    Private ReadOnly folder As String = Global.WebIgo30SW.My.MyProject.Application.Info.DirectoryPath

    Public Sub New()
        File.WriteAllText(Path.Combine(folder, "Kifuidx1"), "")
        File.Delete(Path.Combine(folder, "Kifudata1"))
    End Sub

    <Fact>
    Public Sub EnteredRecordIsRegisteredListedAndReplayed()
        Dim main As New Igoclub()
        ' Black surrounds the white stone at row 2, column 2 (index 20) and takes it.
        Dim entry = Enter(main.Taikyoku, {1, 20, 19, 100, 21, 101, 39})
        Assert.Equal("1", entry.Text3.Text)
        entry.Tourokubt.PerformClick()

        Dim register = OpenForm(Of Touroku)()
        TypeInto(register.Text1, "Test")
        TypeInto(register.Text2, "Kuro")
        TypeInto(register.Text3, "Shiro")
        TypeInto(register.Text4, "黒の中押し勝ち")
        register.Command1.PerformClick()
        register.Command3.PerformClick()
        OpenForm(Of Kifunyuryoku)().Close()

        main.Taikyoku.PerformClick()
        Dim chooser = OpenForm(Of Kifusentaku)()
        Assert.Equal({"Test    Kuro    対 Shiro   "}, chooser.KifuList.Items.Cast(Of String)())
        chooser.KifuList.SelectedIndex = 0
        chooser.Command1.PerformClick()

        Dim replay = OpenForm(Of GameRecordForm)()
        For i = 1 To 8
            replay.Command1.PerformClick()
        Next
        Assert.Equal(0, Ists(20))
        Assert.Equal(17, Ists(39) And &HF1)
        Assert.Equal("1", replay.Text3.Text)
        Assert.Equal("Test", Hunamef.TrimEnd())
        Assert.Matches("^7手 終了 +黒の中押し勝ち", replay.Label4.Text)
        replay.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub AddedAndReplacedRecordsKeepTheirPlacesAndMoves()
        Dim main As New Igoclub()
        ' Each record is one black stone at its own point; the second is added before the first,
        ' the third replaces the top entry with nothing selected.
        For Each record In {(Title:="First", Point:=0, Selected:=-1, Add:=True),
                            (Title:="Second", Point:=1, Selected:=0, Add:=True),
                            (Title:="Third", Point:=2, Selected:=-1, Add:=False)}
            Enter(main.Taikyoku, {record.Point}).Tourokubt.PerformClick()
            Dim register = OpenForm(Of Touroku)()
            TypeInto(register.Text1, record.Title)
            register.KifuList.SelectedIndex = record.Selected
            If record.Add Then register.Command1.PerformClick() Else register.Command2.PerformClick()
            register.Command3.PerformClick()
            OpenForm(Of Kifunyuryoku)().Close()
        Next

        For Each listed In {(Index:=0, Title:="Third", Point:=2), (Index:=1, Title:="First", Point:=0)}
            main.Taikyoku.PerformClick()
            Dim chooser = OpenForm(Of Kifusentaku)()
            Assert.Equal(2, chooser.KifuList.Items.Count)
            Assert.StartsWith(listed.Title & " ", CStr(chooser.KifuList.Items(listed.Index)))
            chooser.KifuList.SelectedIndex = listed.Index
            chooser.Command1.PerformClick()
            Dim replay = OpenForm(Of GameRecordForm)()
            replay.Command1.PerformClick()
            Assert.Equal(listed.Point, Enumerable.Range(0, 3).Single(Function(p) (Ists(p) And &HF1) = 17))
            replay.Close()
        Next
        main.Close()
    End Sub

    ''' <summary>Opens record entry from the main window's kind button and places stones alternately.</summary>
    Private Function Enter(ByVal kind As Button, ByVal points As IEnumerable(Of Integer)) As Kifunyuryoku
        kind.FindForm().Show()
        kind.PerformClick()
        OpenForm(Of Kifusentaku)().Command2.PerformClick()
        Dim entry = OpenForm(Of Kifunyuryoku)()
        entry.Option1.Checked = True
        For Each point In points
            ClickOn(entry.Image1(point))
        Next
        Return entry
    End Function

    Private Function EnterAndReplay(ByVal kind As Button, ByVal points As IEnumerable(Of Integer)) As GameRecordForm
        Enter(kind, points).Saigen.PerformClick()
        Return OpenForm(Of GameRecordForm)()
    End Function

    <Fact>
    Public Sub CorrectionsPutTakenStonesBackAndRemovalsCountTheirColour()
        Dim main As New Igoclub()
        ' Black takes white's stone at column 19, row 2 (index 37); 訂正 puts it back and takes 56 off.
        Dim entry = Enter(main.Taikyoku, {18, 37, 36, 100, 56})
        Assert.Equal("1", entry.Text3.Text)
        entry.Teisei.PerformClick()
        Assert.Equal({18, 0}, {Ists(37), Ists(56)})
        Assert.Equal("0", entry.Text3.Text)
        ' Black plays, then white's newest stone is taken off by a double click: a white prisoner.
        ClickOn(entry.Image1(200))
        ClickOn(entry.Image1(201))
        DoubleClickOn(entry.Image1(201))
        Assert.Equal({"0", "1"}, {entry.Text2.Text, entry.Text3.Text})
        entry.Close()

        ' Stones entered in black-only mode are not thrown away without the question.
        entry = Enter(main.Taikyoku, {})
        entry.Option2.Checked = True
        ClickOn(entry.Image1(0))
        Assert.Equal({"入力譜面データは消去されます。よろしいですか。"}, MessagesOf(Sub() entry.Modori.PerformClick()))
        entry.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub SteppingBackPutsTheTakenStoneBackAndForwardRedrawsOnlyTheMove()
        Dim main As New Igoclub()
        Dim replay = EnterAndReplay(main.Taikyoku, {1, 20, 19, 100, 21, 101, 39})
        For i = 1 To 7
            replay.Command1.PerformClick()
        Next
        replay.Command2.PerformClick()
        Assert.Equal({18, 0}, {Ists(20), Ists(39)})
        Assert.Equal("0", replay.Text3.Text)
        ' Back over white's 101 as well, then forward again: only 101 comes back.
        replay.Command2.PerformClick()
        replay.Command1.PerformClick()
        Assert.Equal({0, 20}, {Ists(39), Ists(101)})
        replay.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub PrisonersFillOnePointAndDeadMarksStay()
        Dim main As New Igoclub()
        ' Black takes white's 20, then white takes black's 340: one prisoner of each colour.
        Dim replay = EnterAndReplay(main.Taikyoku, {1, 20, 19, 100, 21, 101, 39, 321, 340, 339, 200, 341, 201, 359})
        For i = 0 To 14
            replay.Command1.PerformClick()
        Next
        replay.Option2.Checked = True
        ClickOn(replay.Label6)
        ClickOn(replay.Label7)
        ClickOn(replay.Image1(180))
        Assert.Equal(17, Ists(180))
        Assert.Equal({"0", "1"}, {replay.Text2.Text, replay.Text3.Text})
        ' Black's stone at 1 marked dead stays a dead black stone when clicked again.
        ClickOn(replay.Image1(1))
        ClickOn(replay.Image1(1))
        Assert.Equal(21, Ists(1))
        replay.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub JosekiQuizChecksEachClickAgainstTheNextMove()
        Dim main As New Igoclub()
        Dim replay = EnterAndReplay(main.Zyouseki, {60, 64})
        replay.Command1.PerformClick()
        Assert.Equal({"間違いです!!"}, MessagesOf(Sub() ClickOn(replay.Image1(65))))
        Assert.Equal({"正解です!!"}, MessagesOf(Sub() ClickOn(replay.Image1(64))))
        Assert.Matches("^2手 終了", replay.Label4.Text)
        replay.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub TerritoryIsCountedOnTheFinishedPosition()
        Dim main As New Igoclub()
        ' Black walls off column 9, white column 10: 8 x 19 points for black, 9 x 19 for white.
        Dim walls = Enumerable.Range(0, 19).SelectMany(Function(row) {row * 19 + 8, row * 19 + 9})
        Dim replay = EnterAndReplay(main.Taikyoku, walls)
        For i = 0 To 38
            replay.Command1.PerformClick()
        Next
        replay.Option2.Checked = True
        replay.Command4.PerformClick()
        Assert.Equal("白　19目勝ち", replay.Label4.Text)
        replay.Close()
        main.Close()
    End Sub
End Class
