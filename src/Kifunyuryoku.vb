' Lets the user enter a Go record on a 19 by 19 grid of picture boxes, one box per point, each
' indexed row*19+column. A click on an empty point places a stone and appends a step to the shared
' StoneX and StoneY arrays. Double-clicks and the toriC getReady event add capture steps, and
' Teisei takes steps back off the end. Ists holds each point's state for drawing and undo, and the
' toriC GoBoard instance receives each placement and each undo. SaveData then packs the steps into
' KifuRec before the form passes control to the replay form or the registration form.
Option Strict Off
Option Explicit On
Friend Class Kifunyuryoku
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These set which colour opens in alternate input: with Kurosen, odd MoveCount values are
    ''' black; with Sirosen, they are white. Option2 sets Kurosen and Option3 sets Sirosen.
    ''' </summary>
    Dim Kurosen, Sirosen As Boolean

    ''' <summary>
    ''' Index of the latest stone placed, so that its last-move marker can be swapped for the plain
    ''' image when the next stone goes down.
    ''' </summary>
    Dim preIndex As Short
    ''' <summary>
    ''' High nibble of an Ists value: 16 for any stone code (17 to 20) and 0 for an empty point.
    ''' </summary>
    Dim flagb As Byte

    '取石変数宣言
    Private WithEvents toriC As GoBoard
    Private Sub HansokuC_doHansoku(ByRef e As Short)

    End Sub

    ''' <summary>
    ''' Packs steps 1 to MoveStep-1 into four hex digits each, two for StoneX and then two for
    ''' StoneY, and ends with FFFF. For example, StoneX 103 and StoneY 3 give "6703". Stone codes
    ''' never exceed 152 (hex 98), so two digits hold every value, and one-digit values are padded
    ''' with a leading 0.
    ''' </summary>
    Private Sub SaveData()
        Dim xhex, yhex As String

        KifuRec = ""

        For i As Short = 1 To MoveStep - 1
            xhex = Strings.Right(Hex(StoneX(i)), 2)
            If Len(xhex) = 1 Then
                xhex = "0" & xhex
            End If
            yhex = Strings.Right(Hex(StoneY(i)), 2)
            If Len(yhex) = 1 Then
                yhex = "0" & yhex
            End If
            KifuRec = KifuRec & xhex & yhex
        Next
        KifuRec = KifuRec & "FFFF"
        IsWaiting = False
    End Sub

    Private Sub Kifunyuryoku_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i, j As Short
        Dim wsptx, wspty As Single
        ' Marks all 361 points as empty before the boxes are built.
        For i = 0 To 360
            Ists(i) = 0
        Next
        wsptx = 17
        wspty = 18
        ' Box 0 already exists on the form, so only its position is set here. The point at row i,
        ' column j sits at left 1+17j and top 1+18i, which matches the spacing OnPaint draws.
        Image1.Item(0).Left = 1
        Image1.Item(0).Top = 1
        Image1.Item(0).Height = 17
        Image1.Item(0).Width = 16
        Text2.Text = CStr(0)
        Text3.Text = CStr(0)
        For i = 0 To 18
            For j = 0 To 18
                If i = 0 And j = 0 Then
                    Image1.Item(0).Image = Image11.Image
                    Ists(0) = 0
                    Image1.Item(0).SizeMode = PictureBoxSizeMode.CenterImage
                    Image1.Item(0).Visible = True
                Else
                    ' Every index other than 0 has to be created with Load before its properties
                    ' can be set.
                    Image1.Load(i * 19 + j)
                    Image1.Item(i * 19 + j).Image = gimage(i * 19 + j)
                    Ists(i * 19 + j) = 0
                    Image1.Item(i * 19 + j).SizeMode = PictureBoxSizeMode.CenterImage
                    Image1.Item(i * 19 + j).Left = 1 + wsptx * j
                    Image1.Item(i * 19 + j).Top = 1 + wspty * i
                    Image1.Item(i * 19 + j).Height = 17
                    Image1.Item(i * 19 + j).Width = 16
                    Image1.Item(i * 19 + j).Visible = True
                End If
            Next j
        Next i
        ' OnPaint draws through CreateGraphics and never reads its argument, so passing Nothing is
        ' enough to draw the board once.
        OnPaint(Nothing) '盤面描画

        ' MoveStep is the next free slot in StoneX and StoneY. MoveCount is the move number shown
        ' in Text1; it advances only in alternate input and gives the parity that picks the
        ' colour.
        Text1.Text = CStr(1)
        MoveStep = 1
        MoveCount = 1
        '取石クラス生成
        toriC = New GoBoard

        ' Only the game case (1) starts in alternate input with black first. The other two cases
        ' start in Option2, where every click places black.
        Select Case KifuCase
            Case 1
                Me.Text = "囲碁対局－棋譜入力"
                Option1.Checked = True
                Option2.Enabled = True
                Option3.Enabled = True
                Kurosen = True
                Sirosen = False
            Case 2
                Me.Text = "定石－棋譜入力"
                Option2.Checked = True
            Case 3
                Me.Text = "詰碁－棋譜入力"
                Option2.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Returns the empty-point image for an index, using i as the column and j as the row. Corners
    ''' and edges are tested first, and the star image goes where both row and column Mod 6 equal 3,
    ''' i.e. 3, 9 or 15. For example, index 60 is row 3, column 3, which is a star point.
    ''' </summary>
    Private Function gimage(ByVal index As Short) As System.Drawing.Image
        Dim i, j As Short
        i = index Mod 19
        j = index \ 19
        If i = 0 And j = 0 Then Return (Image11.Image)
        If i = 0 And j < 18 Then Return (Image12.Image)
        If i = 0 And j = 18 Then Return (Image13.Image)
        If i < 18 And j = 0 Then Return (Image14.Image)
        If i < 18 And j = 18 Then Return (Image15.Image)
        If i = 18 And j = 0 Then Return (Image16.Image)
        If i = 18 And j < 18 Then Return (Image17.Image)
        If i = 18 And j = 18 Then Return (Image18.Image)
        If i Mod 6 = 3 And j Mod 6 = 3 Then Return (Image20.Image)
        Return (Image19.Image)
    End Function

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim WPanel, wBgbsh As Graphics
        Dim SPen As Pen
        Dim SBrush As Brush
        Dim i, j As Short
        Dim sptx, spty As Single
        WPanel = Panel1.CreateGraphics()
        SBrush = New SolidBrush(Color.Yellow)
        '背景色
        WPanel.FillRectangle(SBrush, 0, 0, 321, 341)
        SPen = New Pen(Color.Black)

        sptx = 17
        spty = 18
        For j = 0 To 18
            ' The lines are 18 px apart vertically and 17 px apart horizontally, offset by half a
            ' spacing plus 1. This places each line through the middle of its row or column of
            ' picture boxes.
            WPanel.DrawLine(SPen, sptx / 2 + 1, spty / 2 + spty * j + 1, 321 - (sptx / 2) + 1, spty / 2 + spty * j + 1)
        Next j
        For j = 0 To 18
            WPanel.DrawLine(SPen, sptx / 2 + sptx * j + 1, spty / 2 + 1, sptx / 2 + sptx * j + 1, 345 - (spty / 2) + 1)
        Next j
        SBrush.Dispose()
        SPen.Dispose()
        WPanel.Dispose()
        wBgbsh = Me.CreateGraphics()
        Dim sfont As New System.Drawing.Font("Arial", 9)
        Dim sbrush1 As New SolidBrush(Color.Black)
        For j = 1 To 19
            If j < 10 Then
                ' Two-digit labels start 4 px further left than single digits, so that both sit
                ' centred over their line.
                wBgbsh.DrawString(CStr(j), sfont, sbrush1, 18 + sptx / 2 + sptx * (j - 1), 8)
            Else
                wBgbsh.DrawString(CStr(j), sfont, sbrush1, 14 + sptx / 2 + sptx * (j - 1), 8)
            End If
        Next
        For i = 1 To 19
            If i < 10 Then
                wBgbsh.DrawString(CStr(i), sfont, sbrush1, 9, 18 + spty / 2 + spty * (i - 1))
            Else
                wBgbsh.DrawString(CStr(i), sfont, sbrush1, 4, 18 + spty / 2 + spty * (i - 1))
            End If
        Next
        sfont.Dispose()
        sbrush1.Dispose()
        wBgbsh.Dispose()
    End Sub '盤面描画

    Private Sub Form_Terminate()
        toriC = Nothing
    End Sub
    Public Sub HDisp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HDisp.Click
        Dim opstr As String = "Open"
        Dim Pfile As String = "Indexpage.htm"
        Dim Dpath As String = My.Application.Info.DirectoryPath & "\Help"
        ' Opens Help\Indexpage.htm through the shell, with the Help folder as the working
        ' directory and show mode 1. The returned code is not used.
        Dim Ret As Integer = ShellExecute(Me.Handle.ToInt32(), opstr, Pfile, vbNullChar, Dpath, 1)

    End Sub

    Private Sub Image1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image1.Click, Image1_0.Click
        Dim Index As Short = Image1.GetIndex(eventSender)
        Dim WColor, flagi As Short
        Dim FlagA As Short


        ' No new placement is accepted once MoveStep reaches 500.
        If MoveStep = 500 Then
            MsgBox("手数オーバーです")
            Exit Sub
        End If
        If Ists(Index) = 0 Then '石のある所は追加しない
            flagi = 1
            '手数加算
            If MoveCount Mod 2 = 1 And Kurosen = True Or Option2.Checked = True Or MoveCount Mod 2 = 0 And Sirosen = True Then '交互形式入力
                If Option1.Checked = True Then
                    Image1.Item(Index).Image = Image4.Image '黒石表示
                    Ists(Index) = 19
                Else
                    Image1.Item(Index).Image = Image2.Image

                    Ists(Index) = 17
                End If
                ' The base is 0 for black and 19 for white; the column is added once MoveStep has
                ' advanced.
                StoneX(MoveStep) = 0
            ElseIf FlagA Mod 2 = 0 And Kurosen = True Or Option3.Checked = True Or MoveCount Mod 2 = 1 And Sirosen = True Then  '白先
                If Option1.Checked = True Then
                    Image1.Item(Index).Image = Image5.Image
                    Ists(Index) = 20
                Else
                    Image1.Item(Index).Image = Image3.Image

                    Ists(Index) = 18
                End If
                StoneX(MoveStep) = 19
            End If
            MoveStep = MoveStep + 1
            If Option1.Checked = True Then                                   '交互形式入力の時
                MoveCount = MoveCount + 1
            End If
            Text1.Text = CStr(MoveCount)
            ' StoneX codes are 1-19 for black, 20-38 for white, 39-57 for a captured black stone
            ' and 58-76 for a captured white stone, plus 76 in single-colour modes. StoneY holds
            ' the row, 1-19. For example, white at index 45 (row 2, column 7) in Option3 gives
            ' 19+8+76 = 103 with StoneY 3.
            StoneX(MoveStep - 1) = StoneX(MoveStep - 1) + Index Mod 19 + 1
            StoneY(MoveStep - 1) = Index \ 19 + 1
            If Option2.Checked = True Or Option3.Checked = True Then StoneX(MoveStep - 1) = StoneX(MoveStep - 1) + 76
        End If
        flagb = Ists(preIndex) And &HF0
        ' In single-colour modes MoveCount stays at 1, so this block only runs in alternate input,
        ' where the previous stone still shows the marker.
        If MoveCount > 2 And flagi = 1 And flagb = 16 Then
            If Ists(preIndex) = 19 Then
                Image1.Item(preIndex).Image = Image2.Image

                Ists(preIndex) = 17
            ElseIf Ists(preIndex) = 20 Then
                Image1.Item(preIndex).Image = Image3.Image
                Ists(preIndex) = 18
            End If
        End If
        If flagi = 1 Then
            preIndex = Index
            flagi = 0
        End If
        ' The colour for toriC.Adds is 1 for white and 0 for black. Placements pass 0 as the third
        ' argument, while Teisei passes 1 when it restores captured stones.
        If Ists(Index) = 20 Or Ists(Index) = 18 Then WColor = 1 Else WColor = 0

        Image1.Item(Index).SizeMode = PictureBoxSizeMode.StretchImage

        toriC.Adds(Index, WColor, 0)


    End Sub
    'ダブルクリックイベント
    Private Sub Image1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image1.DoubleClick
        Dim Index As Short
        Index = Image1.GetIndex(eventSender)

        tori(Index)
    End Sub

    '取石処理
    Private Sub tori(ByRef Index As Short)
        ' Records the removal as a step of its own but leaves MoveCount alone, so turn parity is
        ' unchanged. Text2 counts black stones removed and Text3 counts white ones.
        flagb = Ists(Index) And &HF0
        If flagb = 16 Then
            Image1.Item(Index).Image = gimage(Index)

            Image1.Item(Index).SizeMode = PictureBoxSizeMode.CenterImage
            StoneY(MoveStep) = Index \ 19 + 1
            If Ists(Index) = 18 Or Ists(Index) = 20 Then
                ' For example, white at index 18 (row 0, column 18) is stored as 19+57 = 76, and
                ' black at index 0 is stored as 1+38 = 39.
                StoneX(MoveStep) = Index Mod 19 + 1 + 57
                Text3.Text = CStr(CDbl(Text3.Text) + 1)
            Else
                StoneX(MoveStep) = Index Mod 19 + 1 + 38
                Text2.Text = CStr(CDbl(Text2.Text) + 1)
            End If
            Ists(Index) = 0
            MoveStep = MoveStep + 1
            If Option2.Checked = True Or Option3.Checked = True Then StoneX(MoveStep - 1) = StoneX(MoveStep - 1) + 76
        End If


    End Sub
    Public Sub License_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        keyCall()
    End Sub
    '20060908変更
    '終了確認メッセージ、Igoclub_Form表示

    Private Sub Modori_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Modori.Click
        Dim msgR As Short
        ' MoveStep grows with every entered step in every mode.
        If MoveStep > 1 Then
            msgR = MsgBox("入力譜面データは消去されます。よろしいですか。", MsgBoxStyle.OkCancel, "確認")
            If msgR = vbCancel Then Exit Sub
        End If
        toriC = Nothing

        Igoclub.Show()
        Me.Close()
    End Sub


    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If eventSender.Checked Then
            ' For joseki or tsumego entry, the label shows the opener left by the last Option2 or
            ' Option3 choice. If neither was chosen, black opens.
            If KifuCase = 2 Or KifuCase = 3 Then  '定石か詰碁
                If Kurosen = True Then
                    Label5.Text = "交互入力  (黒先)"
                ElseIf Sirosen = True Then
                    Label5.Text = "交互入力  (白先)"
                Else
                    Kurosen = True
                End If
            End If
        End If
    End Sub

    Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If eventSender.Checked Then
            Kurosen = True
            Sirosen = False
        End If
    End Sub

    Private Sub Option3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option3.CheckedChanged
        If eventSender.Checked Then
            Sirosen = True
            Kurosen = False
        End If
    End Sub

    Private Sub Saigen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Saigen.Click
        'プログラム形式に適した棋譜変換
        SaveData()
        ' As when a record is read from file, the slot after the last step ends the replay.
        StoneX(MoveStep) = 0

        Hunamef = ""
        FigtAf = ""
        FigtBf = ""
        GameRecordForm.Show()
        Me.Close()
    End Sub
    '訂正ボタン
    Private Sub Teisei_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Teisei.Click
        Dim PX As Short
        If MoveStep > 1 Then
            '取石の場合
            ' (StoneX - 1) Mod 76 + 1 drops the single-colour 76 and keeps 76 itself, a white
            ' stone taken at column 19.
            If (StoneX(MoveStep - 1) - 1) Mod 76 + 1 > 38 Then
                ' This undoes each trailing capture step. After MoveStep is decremented, the test
                ' looks at the step before it.
                While (StoneX(MoveStep - 1) - 1) Mod 76 + 1 > 38
                    StoneX(MoveStep) = 0
                    StoneY(MoveStep) = 0
                    MoveStep = MoveStep - 1
                    ' This yields the column from any code, because 19, 38, 57 and 76 are
                    ' multiples of 19. For example, 103 gives (102 Mod 19)+1 = 8.
                    PX = (StoneX(MoveStep) - 1) Mod 19 + 1
                    If (StoneX(MoveStep) - 1) Mod 76 + 1 > 57 Then
                        '白石に戻すコード（定石）
                        Image1.Item((StoneY(MoveStep) - 1) * 19 + PX - 1).Image = Image3.Image
                        Ists((StoneY(MoveStep) - 1) * 19 + PX - 1) = 18
                        toriC.Adds((StoneY(MoveStep) - 1) * 19 + PX - 1, 1, 1)
                        Text3.Text = CStr(CDbl(Text3.Text) - 1)
                    Else
                        '黒石に戻すコード（定石）
                        Image1.Item((StoneY(MoveStep) - 1) * 19 + PX - 1).Image = Image2.Image
                        Ists((StoneY(MoveStep) - 1) * 19 + PX - 1) = 17
                        toriC.Adds((StoneY(MoveStep) - 1) * 19 + PX - 1, 0, 1)
                        Text2.Text = CStr(CDbl(Text2.Text) - 1)
                    End If
                    ' Turns the capture code back into the plain placement code of the same colour
                    ' (58-76 becomes 20-38, 39-57 becomes 1-19) and drops the 76.
                    StoneX(MoveStep) = (StoneX(MoveStep) - 1) Mod 76 + 1 - 38
                End While

                ' The step before the run of captures is then undone as a placement, so a single
                ' press takes back that step together with the captures recorded after it.
                MoveStep = MoveStep - 1
                PX = (StoneX(MoveStep) - 1) Mod 19 + 1
                ' MoveCount only moves in alternate input, mirroring Image1_Click.
                If Option1.Checked Then
                    MoveCount = MoveCount - 1
                    Text1.Text = CStr(MoveCount)
                End If
                Image1.Item((StoneY(MoveStep) - 1) * 19 + PX - 1).Image = gimage((StoneY(MoveStep) - 1) * 19 + PX - 1)
                Image1.Item((StoneY(MoveStep) - 1) * 19 + PX - 1).SizeMode = PictureBoxSizeMode.CenterImage
                Ists((StoneY(MoveStep) - 1) * 19 + PX - 1) = 0
                toriC.Gets((StoneY(MoveStep) - 1) * 19 + PX - 1, 1)
            Else
                MoveStep = MoveStep - 1
                PX = (StoneX(MoveStep) - 1) Mod 19 + 1
                If Option1.Checked Then
                    MoveCount = MoveCount - 1
                    Text1.Text = CStr(MoveCount)
                End If
                Image1.Item((StoneY(MoveStep) - 1) * 19 + PX - 1).Image = gimage((StoneY(MoveStep) - 1) * 19 + PX - 1)
                Image1.Item((StoneY(MoveStep) - 1) * 19 + PX - 1).SizeMode = PictureBoxSizeMode.CenterImage
                Ists((StoneY(MoveStep) - 1) * 19 + PX - 1) = 0
                toriC.Gets((StoneY(MoveStep) - 1) * 19 + PX - 1, 1)
            End If
            ' The freed slot is zeroed so that it reads as the end of the record.
            StoneX(MoveStep) = 0
            StoneY(MoveStep) = 0



        End If
    End Sub


    Private Sub toriC_doHansoku(ByRef e As Short) Handles toriC.doHansoku
        ' Code 1 is reported as a forbidden move and code 2 as a ko violation.
        If e = 1 Then
            MsgBox("禁じ手です")
        ElseIf e = 2 Then
            MsgBox("劫禁じ手です")
        End If
    End Sub

    ''' <summary>
    ''' Removes count stones: each index returned by toriC.Gets(0, 0) is handed to tori, which
    ''' records the removal as a capture step.
    ''' </summary>
    Private Sub toriC_getReady(ByRef count As Short) Handles toriC.getReady
        Dim pp As Short
        For i As Short = 1 To count
            pp = toriC.Gets(0, 0)
            tori(pp)
        Next i

    End Sub

    Private Sub Tourokubt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tourokubt.Click
        'プログラム形式に適した棋譜変換
        SaveData()
        Touroku.Show()
        Me.Close()
    End Sub


End Class
