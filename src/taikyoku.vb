Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' Game form: a 19 by 19 grid of PictureBoxes in Image1, indexed row*19+column, with each cell's
''' state in Ists (0 empty, 17 to 22 stone kinds). Each step's coordinate code goes into
''' StoneX/StoneY, and moves and messages go to the peer as GET commands through a server that
''' Timer2 polls. X codes: 1–19 a 17/19 stone, 20–38 an 18/20 stone, 39–57 removal of a 17/19 stone,
''' 58–76 removal of an 18/20 stone, 77 and up a handicap stone. Y is the row, 1–19.
''' </summary>
Friend Class Taikyoku
	Inherits System.Windows.Forms.Form

	'打石の処理
	Dim Senban, Kuroban As Boolean
	'時間制限処理用
	Dim TimeMode0, TimeMode1, TimeMode2 As Boolean 'false なら秒
	''' <summary>
	''' True while the local player is to move; cmdTimeSet reads it to decide whether the clock
	''' starts at once.
	''' </summary>
	Dim Teban As Boolean
    ''' <summary>
    ''' Set on Timer1's first tick; until then Image1_Click ignores clicks in normal play.
    ''' </summary>
    Dim Start As Boolean
    Dim connect As Boolean
	'メッセージ送信ボタン用
	Dim CHNGE1 As Boolean
	''' <summary>
	''' Set when the local player sends list item 2 or 4; while it is set, a peer reply starting
	''' with 1 ends the game and one starting with 3 clears it.
	''' </summary>
	Dim endstatus As Boolean
	''' <summary>
	''' Set by cmdDecEnd; afterwards board clicks no longer call Utsu and an OK 了解 reply no longer
	''' restarts polling.
	''' </summary>
	Dim endManage As Boolean
	''' <summary>
	''' Set when the peer's message index 9 arrives; while set, an incoming C0 move leaves Timer2
	''' polling.
	''' </summary>
	Dim silent As Boolean
	''' <summary>
	''' Raised before cmdReg or cmdReturn sends FL; the OK reply in Datarecieve clears whichever is
	''' set, stops polling and closes the socket.
	''' </summary>
	Dim fightendRg, fightendRt As Boolean
	''' <summary>
	''' Counts 30-second ticks in minute mode; it alternates between 0 and 1, so MyTime loses one
	''' minute every second tick.
	''' </summary>
	Dim nxtmcnt As Short
	Dim p As String
	''' <summary>
	''' Source cell of the drag in progress while Option3 is checked.
	''' </summary>
	Dim IndexP As Short
	'残り時間（分）
	Dim MyTime As Short
	Dim redata As String
	''' <summary>
	''' Cell of the local player's latest stone, drawn highlighted (19 or 20) until Utareru redraws
	''' it as a plain stone when the peer's next stone arrives.
	''' </summary>
	Dim spreIndex As Short
	''' <summary>
	''' Cell of the peer's latest stone; Utsu redraws it as a plain stone when the local player
	''' moves.
	''' </summary>
	Dim rpreIndex As Short
	'対応情報
	Dim f5Op1Status As Boolean
	Dim f5Op2Status As Boolean
	Dim f5Op3Status As Boolean

    'ウェイブファイル再生（非同期再生で使用）
    Private Const SND_ASYNC As Short = &H1 '非同期 WAV再生
    Private Const SND_LOOP As Short = &H8
    ''' <summary>
    ''' Combined with SND_ASYNC, PlaySound takes the first argument as a file path and returns
    ''' without waiting for playback.
    ''' </summary>
    Private Const SND_FILENAME As Integer = &H20000

    ''' <summary>
    ''' Capture tracker: Adds registers each placed stone; getReady reports how many stones to take
    ''' off and doHansoku reports a forbidden move.
    ''' </summary>
    WithEvents toriC As GoBoard
    ''' <summary>
    ''' Scorer: Calc reports the result through calcReady or a problem through dameExist.
    ''' </summary>
    WithEvents giCalc As TerritoryCalculator
    ''' <summary>
    ''' tcpconnectAction opens a new connection before each command; replies return through
    ''' DataArrival.
    ''' </summary>
    WithEvents tcpsock As GameServerClient

    ''' <summary>
    ''' Draws one handicap stone (state 17, Image2) at 0-based column x and row y and records it as
    ''' step z. Example: IniDraw(15, 3, 1) gives Index 72, StoneX(1)=15+1+76=92, StoneY(1)=4, then
    ''' registers the cell with toriC.
    ''' </summary>
    Public Function IniDraw(ByRef x As Single, ByRef y As Single, ByRef z As Single)

        ' Writes the shared step counter directly, so callers must set MoveStep to the count plus
        ' one afterwards.
        MoveStep = z

        Dim Index As Short

        Index = CShort(x + y * 19)

        Image1(Index).Image = Image2.Image

        Image1(Index).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage

        Ists(Index) = 17

        StoneX(MoveStep) = Index Mod 19 + 1 + 76

        StoneY(MoveStep) = Index \ 19 + 1

        toriC.Adds(Index, 0, 0)

        IniDraw = 0

    End Function
	
	Function Toru(ByRef Index As Short) As Integer
        Dim f5Status As Boolean

        ' In this method f5Status is True when any post-game mode is active.
        If f5Op1Status = True Or f5Op2Status = True Or f5Op3Status = True Then
            f5Status = True
        Else
            f5Status = False
        End If

        ' Empty cells are left alone; the index is returned either way.
        If Ists(Index) <> 0 Then
            Image1(Index).Image = gimage(Index)
            Image1(Index).SizeMode = Windows.Forms.PictureBoxSizeMode.CenterImage
            StoneY(MoveStep) = Index \ 19 + 1
            ' Records the removal as a step: column+1+57 for an 18/20 stone, column+1+38
            ' otherwise. For example, cell 22 holding 18 gives X=4+57=61, Y=2.
            If Ists(Index) = 18 Or Ists(Index) = 20 Then StoneX(MoveStep) = Index Mod 19 + 1 + 57 Else StoneX(MoveStep) = Index Mod 19 + 1 + 38
            MoveStep = MoveStep + 1

            ' Captured stones are counted in Text3 (18/20) or Text2 (others) during normal play or
            ' hama filling, but not during dame filling or rearranging.
            If (Ists(Index) = 18 Or Ists(Index) = 20) And (f5Status = False Or f5Op2Status = True) Then
                Text3.Text = Val(Text3.Text) + 1
            ElseIf f5Status = False Or f5Op2Status = True Then
                Text2.Text = Val(Text2.Text) + 1
            End If

            Dim X1, Y1 As Short

            X1 = StoneX(MoveStep - 1)
            Y1 = StoneY(MoveStep - 1)

            ' The removal is sent only in a post-game mode; in normal play each side derives its
            ' own captures from toriC.
            If Option1.Checked Or Option2.Checked Or Option3.Checked Then
                Transmitt(MoveStep, X1, Y1)
            End If

            Ists(Index) = 0
        End If

        Toru = Index

	End Function
	
    ''' <summary>
    ''' Sends one step to the peer as C0myID:hisID:step*XXYY, with X and Y as two hex digits each.
    ''' Example: Transmitt(5, 23, 4) sends step 4 as 4*1704.
    ''' </summary>
    Function Transmitt(ByRef s As Short, ByRef Xsp As Short, ByRef Ysp As Short) As Integer

        Dim Xh, Yh As String
        Dim Mydoc As String

        ' The step sent is s-1; callers pass MoveStep after incrementing it, or MoveStep+1 without
        ' incrementing, so both send the step just written.
        p = CStr(s - 1)
        Xh = Hex(Xsp)
        ' Pads to two digits so the receiver can cut fixed-width fields; codes up to 255 fit.
        If Len(Xh) = 1 Then Xh = "0" & Xh
        Yh = Hex(Ysp)
        If Len(Yh) = 1 Then Yh = "0" & Yh
        Mydoc = "GET " & URL & "?CMD=" & "C0" & myID & ":" & hisID & ":" & p & "*" & Xh & Yh & vbCrLf
        tcpconnectAction(svrName, 80)
        tcpsock.SendData(Mydoc)

        Transmitt = s

    End Function
	
    ''' <summary>
    ''' Applies one step received from the peer: places a highlighted or plain stone, or removes
    ''' one, according to the X code. In normal play it also advances MoveCount and MoveStep, hands
    ''' the turn to the local player and restarts the clock.
    ''' </summary>
    Function Utareru(ByRef p As Short, ByRef Xp As Short, ByRef Yp As Short) As Integer

        Dim Index, indexPre As Short
        Dim f5_op, f5Status As Boolean
        Dim Xs1 As Short
        Dim CellNo As Short

        If Option1.Checked Or Option2.Checked Or Option3.Checked Then
            f5_op = True
        Else
            f5_op = False
        End If

        ' Here f5Status is True only when no post-game mode is active, the opposite sense from
        ' Toru.
        If f5Op1Status = False And f5Op2Status = False And f5Op3Status = False Then
            f5Status = True
        Else
            f5Status = False
        End If

        ' Codes with X below 1 or Y outside 1–19 are dropped before anything is recorded.
        If Xp < 1 Or Yp < 1 Or Yp > 19 Then
            Exit Function
        End If

        StoneX(MoveStep) = Xp
        StoneY(MoveStep) = Yp
		' Folds any code range back to a column 1–19. Example: X=23 gives 22 Mod 19 + 1 = 4.
		Xs1 = (StoneX(MoveStep) - 1) Mod 19 + 1 '縦ライン計算
		'打石処理
        If f5Status = True Then
            ' Only placements (X below 39) count as moves; removals do not advance MoveCount.
            If StoneX(MoveStep) < 39 Then
                MoveCount = MoveCount + 1
                Text1.Text = MoveCount
            End If
        End If
        ' Codes 1–19 are 17/19 stones. At step 1 the range is widened to 95 so handicap codes (77
        ' and up) land here too.
        If StoneX(MoveStep) < 20 Or (MoveStep = 1 And StoneX(MoveStep) < 39 + 38 + 19) Then
            If f5Status = True Then
                Image1((StoneY(MoveStep) - 1) * 19 + Xs1 - 1).Image = Image4.Image
                Image1((StoneY(MoveStep) - 1) * 19 + Xs1 - 1).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                Ists((StoneY(MoveStep) - 1) * 19 + Xs1 - 1) = 19
                Ists((StoneY(MoveStep) - 1) * 19 + Xs1 - 1) = 19
                rpreIndex = (StoneY(MoveStep) - 1) * 19 + Xs1 - 1
                ' The local highlight is demoted only once a local stone exists. If the peer moves
                ' first, its first stone makes MoveCount 2 and this is skipped; if the local
                ' player moved first, the count reaches 3.
                If MoveCount > 2 Then
                    Image1(spreIndex).Image = Image3.Image
                    Image1(spreIndex).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                    Ists(spreIndex) = 18
                End If
            Else
                Image1((StoneY(MoveStep) - 1) * 19 + Xs1 - 1).Image = Image2.Image
                Image1((StoneY(MoveStep) - 1) * 19 + Xs1 - 1).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                Ists((StoneY(MoveStep) - 1) * 19 + Xs1 - 1) = 17
            End If
        ElseIf StoneX(MoveStep) < 39 Or (MoveStep = 1 And StoneX(MoveStep) < 39 + 38 + 38) Then
            If f5Status = True Then
                Image1((StoneY(MoveStep) - 1) * 19 + Xs1 - 1).Image = Image5.Image
                Image1((StoneY(MoveStep) - 1) * 19 + Xs1 - 1).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                Ists((StoneY(MoveStep) - 1) * 19 + Xs1 - 1) = 20
                rpreIndex = (StoneY(MoveStep) - 1) * 19 + Xs1 - 1
                If MoveCount > 2 Then
                    Image1(spreIndex).Image = Image2.Image
                    Image1(spreIndex).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                    Ists(spreIndex) = 17
                End If
            Else
                Image1((StoneY(MoveStep) - 1) * 19 + Xs1 - 1).Image = Image3.Image
                Image1((StoneY(MoveStep) - 1) * 19 + Xs1 - 1).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                Ists((StoneY(MoveStep) - 1) * 19 + Xs1 - 1) = 18
            End If
        Else
            ' Codes 39–76 are removals. Example: X=42, Y=2 gives CellNo 19+42-1-38=22, which Toru
            ' then clears.
            If StoneX(MoveStep) > 38 And StoneX(MoveStep) < 39 + 38 Then
                If StoneX(MoveStep) < 39 + 19 Then
                    CellNo = (StoneY(MoveStep) - 1) * 19 + StoneX(MoveStep) - 1 - 38
                Else
                    CellNo = (StoneY(MoveStep) - 1) * 19 + StoneX(MoveStep) - 1 - 57
                End If
                Call Toru(CellNo)
            End If
        End If
        ' Only normal-play steps hand the turn over and advance MoveStep; post-game placements
        ' overwrite the same StoneX slot.
        If f5Status = True Then
			Text4.Text = "打石 X:" & Xs1 & "  Y:" & StoneY(MoveStep) & vbCrLf & "あなたの手番です。"
			Teban = True
			MoveStep = MoveStep + 1
            Dim result As Long
            Dim filename As String
            filename = My.Application.Info.DirectoryPath & "\Ishi.wav"
            result = PlaySound(filename, 0, SND_FILENAME Or SND_ASYNC)

            ' In byoyomi each move resets the allowance to 30 seconds; in minute mode the
            ' remaining minutes carry over.
            If TimeMode1 = True Or TimeMode2 = True Then
                Timer1.Enabled = True
                If TimeMode2 = True Then
                    MyTime = 30
                    Text5.Text = "残り" & vbCrLf & CStr(MyTime) & "秒"
                End If
            End If
            ' Same cell as drawn above, recomputed from the raw codes; the second argument tells
            ' toriC whether it is an 18/20 stone.
            Index = (Yp - 1) * 19 + (Xp - 1) Mod 19
            If Ists(Index) = 18 Or Ists(Index) = 20 Then indexPre = 1 Else indexPre = 0
            toriC.Adds(Index, indexPre, 0)

        End If
		
	End Function
	
	''' <summary>
	''' Places the local player's stone on an empty cell when MoveCount parity matches Senban, sends
	''' the move and hands the turn to the peer. It returns True whether or not a stone was placed.
	''' </summary>
	Function Utsu(ByRef Index As Short) As Boolean

        Dim f5_op, indexPre As Boolean
        Dim Xt, Yt As Short
        Dim result As Long
        Dim filename As String

        indexPre = False
		' f5_op is True only when no post-game option is checked; it gates registration with toriC
		' below.
		If Option1.Checked = False And Option2.Checked = False And Option3.Checked = False Then
			f5_op = True
		Else
			f5_op = False
		End If
		
		
		If Ists(Index) = 0 Then
			' Turn test. With Senban True the local player moves on odd MoveCount: at count 1 the
			' stone is placed and the count becomes 2; the peer's reply in Utareru makes it 3.
			If Kuroban = True And (((MoveCount Mod 2) = 1 And Senban = True) Or ((MoveCount Mod 2) = 0 And Senban = False)) Then
				Image1(Index).Image = Image4.Image
				Image1(Index).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
				Ists(Index) = 19
				spreIndex = Index
				' From the second move on, the peer's previous stone loses its highlight.
				If MoveCount > 1 Then
					Image1(rpreIndex).Image = Image3.Image
					Image1(rpreIndex).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
					Ists(rpreIndex) = 18
				End If
				' Code base 0 marks a 17/19 stone; the column is added below.
				StoneX(MoveStep) = 0
                indexPre = True
            ElseIf Kuroban = False And (((MoveCount Mod 2) = 1 And Senban = True) Or ((MoveCount Mod 2) = 0 And Senban = False)) Then
				Image1(Index).Image = Image5.Image
				Image1(Index).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
				Ists(Index) = 20
				spreIndex = Index
                If MoveCount > 1 Then
                    Image1(rpreIndex).Image = Image2.Image
                    Image1(rpreIndex).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                    Ists(rpreIndex) = 17
                End If

                ' Code base 19 marks an 18/20 stone.
                StoneX(MoveStep) = 19
                indexPre = True

            End If

            If indexPre = True Then
				MoveStep = MoveStep + 1
				MoveCount = MoveCount + 1
                Text1.Text = MoveCount

                ' Example: Index 60 with Kuroban True gives X=0+3+1=4, Y=60\19+1=4.
                StoneX(MoveStep - 1) = StoneX(MoveStep - 1) + Index Mod 19 + 1
				StoneY(MoveStep - 1) = Index \ 19 + 1
				Xt = StoneX(MoveStep - 1)
				Yt = StoneY(MoveStep - 1)
				Call Transmitt(MoveStep, Xt, Yt)
				Text4.Text = "打石 X:" & (Xt - 1) Mod 19 + 1 & "  Y:" & Yt & vbCrLf & "相手の手番です。"
				Teban = False
				'リモートの時はタイム停止
				If TimeMode1 = True Or TimeMode2 = True Then
					Timer1.Enabled = False
					nxtmcnt = 0
                    If TimeMode2 = True Then
                        Text5.Text = ""
                    End If
                End If
                filename = My.Application.Info.DirectoryPath & "\Ishi.wav"
                result = PlaySound(filename, 0, SND_FILENAME Or SND_ASYNC)
            End If

        End If

        Dim stonePre As Short

        If Ists(Index) = 18 Or Ists(Index) = 20 Then stonePre = 1 Else stonePre = 0
        ' toriC is told only of stones actually placed in normal play; its getReady event may then
        ' remove captured stones through Toru.
        If f5_op = True And indexPre = True Then toriC.Adds(Index, stonePre, 0)

        Utsu = True
    End Function
	
	Private Sub cmdCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalc.Click
		' Calc reports back through giCalc_calcReady or giCalc_dameExist.
		giCalc.Calc(Me)
	End Sub
	
	''' <summary>
	''' Declares the end of play: stops polling, freezes the record length in Smax, and sends
	''' message 9. The peer's Datarecieve reads that message to set silent and its own Smax. Then
	''' the post-game options are unlocked.
	''' </summary>
	Private Sub cmdDecEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDecEnd.Click
		Dim Mydoc As String
		
		Timer2.Enabled = False
		Text4.Text = "終局を宣言しました。"
		Smax = MoveStep
		' The leading 9 is the message index that the peer's M1 handler reads.
		Mydoc = "GET " & URL & "?CMD=" & "M1" & myID & ":" & hisID & ":9盤面作り開始します。" & vbCrLf
        tcpconnectAction(svrName, 80)
        tcpsock.SendData(Mydoc)
		cmdDecEnd.Enabled = False
		endManage = True
        Option1.Enabled = True
        Option2.Enabled = True
        Option3.Enabled = True
	End Sub
	
	Private Sub cmdMsg_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdMsg.MouseDown
		'メッセージ送信時、他のコマンド受信を禁止
		Timer2.Enabled = False
	End Sub
	
	''' <summary>
	''' Sends the selected List1 item, prefixed with its index, as an M1 message, then re-enables
	''' polling.
	''' </summary>
	Private Sub cmdMsg_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdMsg.MouseUp
		Dim Mydoc As String
		Dim i As Short
		Dim itemMsg As String
		
		' CHNGE1 is set by any selection change and cleared after each send, so the same selection
		' cannot be sent twice.
		If CHNGE1 = False Then
            MsgBox("メッセージを選択してください。")
		Else
            i = List1.SelectedIndex
            itemMsg = VB6.GetItemString(List1, i)
            ' Items 5 and 6 carry the margin from Text6. Example: Text6 "12" and item 5 gives
            ' 12目黒勝ちです.
            If i = 5 Or i = 6 Then itemMsg = Text6.Text & "目" & itemMsg
            ' Items 2 and 4 arm endstatus, so the peer's reply decides whether the game ends.
            If i = 2 Or i = 4 Then endstatus = True
            Mydoc = "GET " & URL & "?CMD=" & "M1" & myID & ":" & hisID & ":" & CStr(List1.SelectedIndex) & itemMsg & vbCrLf

            tcpconnectAction(svrName, 80)
            tcpsock.SendData(Mydoc)
            ' Result messages unlock registration and return; item 4 also fixes the record length.
            If i = 4 Or i = 5 Or i = 6 Then
                Timer2.Enabled = True
                cmdReg.Enabled = True
                cmdReturn.Enabled = True
                If i = 4 Then Smax = MoveStep
            End If
            Text4.Text = "S:" & itemMsg
            Timer2.Enabled = True
            CHNGE1 = False
        End If

	End Sub
	
	Private Sub cmdReg_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdReg.MouseDown
		'登録ボタン押下時、他のコマンド受信を禁止
		Timer2.Enabled = False
	End Sub
	
	''' <summary>
	''' Encodes steps 1 to Smax-1 as four hex digits each into KifuRec, ends it with FFFF, and sends
	''' FL with code 0. Example: StoneX 23 and StoneY 4 add 1704.
	''' </summary>
	Private Sub cmdReg_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdReg.MouseUp
        Dim xhex As String
        Dim yhex As String
        Dim s As Short
        Dim Mydoc As String

        KifuRec = ""
		For s = 1 To Smax - 1
			' Right(...,2) keeps only the low two hex digits of each code.
			xhex = VB.Right(Hex(StoneX(s)), 2)
			If Len(xhex) = 1 Then xhex = "0" & xhex
			yhex = VB.Right(Hex(StoneY(s)), 2)
            If Len(yhex) = 1 Then yhex = "0" & yhex
            KifuRec = KifuRec & xhex & yhex
        Next s
		KifuRec = KifuRec & "FFFF"
		fightendRg = True
		Mydoc = "GET " & URL & "?CMD=" & "FL" & myID & ":" & hisID & ":0" & vbCrLf

        tcpconnectAction(svrName, 80)
        tcpsock.SendData(Mydoc)

        ' The registration form opens here only if the OK reply already cleared fightendRg by the
        ' time SendData returned.
        If fightendRg = False Then
            Touroku.Show()
            Me.Close()
        End If

    End Sub
	
	Private Sub cmdReturn_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdReturn.MouseDown
		'戻り時他のコマンド受信を禁止
		Timer2.Enabled = False
	End Sub
	
	Private Sub cmdReturn_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdReturn.MouseUp
		Dim itmp As Short
		Dim Mydoc As String

        If MoveCount > 1 Then
            ' Confirmation is asked only once at least one move has been made.
            itmp = MsgBox("入力譜面データは消去されます。よろしいですか。", MsgBoxStyle.OkCancel, "確認")
            If itmp = vbCancel Then Exit Sub
        End If

        fightendRt = True
        Mydoc = "GET " & URL & "?CMD=" & "FL" & myID & ":" & hisID & ":0" & vbCrLf

        tcpconnectAction(svrName, 80)
        tcpsock.SendData(Mydoc)

        ' The lobby form opens only if the OK reply already cleared fightendRt.
        If fightendRt = False Then
            Igoclub.Show()
            Me.Close()
        End If

    End Sub
	
    ''' <summary>
    ''' Switches the clock to minute mode with the minutes typed in Text5. The 30-second interval
    ''' and nxtmcnt together make one minute per two ticks.
    ''' </summary>
    Private Sub cmdTimeSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTimeSet.Click
        MyTime = Val(Text5.Text)
        Timer1.Interval = 30000
        Text5.Text = "残り" & vbCrLf & CStr(MyTime) & "分"
        Text5.ReadOnly = True
        TimeMode0 = False
        TimeMode1 = True
        nxtmcnt = 0
        cmdTimeSet.Enabled = False
        ' The clock runs only on the local turn; Utareru starts it later otherwise.
        If Teban = True Then Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Builds the 361-cell board, places handicap stones, sets turn and stone kind from G_HANDY and
    ''' G_HandyOp, draws the grid and labels, fills the message list and arms Timer1 for the start
    ''' prompt.
    ''' </summary>
    Private Sub Taikyoku_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i, j As Short
        Dim g1, g2 As System.Drawing.Graphics
        Dim FontA As System.Drawing.Font
        Dim myBrush As System.Drawing.SolidBrush
        Dim myPen As System.Drawing.Pen
        Dim wx, wy As Single

        'タイマー機能停止
        Timer1.Enabled = False
        Timer2.Enabled = False
        'ローカル変数初期設定
        endstatus = False
        endManage = False
        silent = False
        fightendRg = False
        fightendRt = False
        '描画関係初期設定
        wx = 17
        wy = 18
        ' Image1(0) already exists; only its geometry is set here, and cells 1–360 are created by
        ' the loop.
        With Image1(0)
            .Left = 1
            .Top = 1
            .Height = 17
            .Width = 16
        End With
        ' Post-game options stay locked until cmdDecEnd.
        Option1.Enabled = False
        Option2.Enabled = False
        Option3.Enabled = False

        TimeMode0 = True
        TimeMode1 = False
        TimeMode2 = False
        Option1.Checked = False
        Option2.Checked = False
        Option3.Checked = False

        For i = 0 To 18
            For j = 0 To 18
                If i = 0 And j = 0 Then
                    p = CStr(0)
                    Image1(0).Image = Image11.Image
                    Image1(0).SizeMode = Windows.Forms.PictureBoxSizeMode.CenterImage
                    Ists(0) = 0
                    Image1(0).Visible = True
                    Image1(0).AllowDrop = True
                Else
                    ' Loads a new control array member at index row*19+column.
                    Image1.Load(i * 19 + j)
                    Image1(i * 19 + j).Image = gimage(i * 19 + j)
                    Image1(i * 19 + j).SizeMode = Windows.Forms.PictureBoxSizeMode.CenterImage
                    With Image1(i * 19 + j)
                        ' Pitch is 17 px across and 18 px down. Example: column 18 sits at Left
                        ' 1+17*18=307.
                        .Left = CInt(1 + wx * j)
                        .Top = CInt(1 + wy * i)
                        .Height = 17
                        .Width = 16
                        Ists(i * 19 + j) = 0
                        .Visible = True
                        .AllowDrop = True
                    End With
                End If
            Next j
        Next i
        Text1.Text = CStr(1)

        MoveStep = 1
        MoveCount = 1

        ' toriC must exist before the handicap stones, since IniDraw registers each one with it.
        toriC = New GoBoard
        If G_HANDY <> 0 And G_HandyOp <> 0 Then

            Select Case G_HANDY
                Case 2
                    Call IniDraw(15, 3, 1)
                    Call IniDraw(3, 15, 2)
                    ' MoveStep is left one past the last handicap step so the next move gets a
                    ' fresh slot.
                    MoveStep = 3
                Case 3
                    Call IniDraw(15, 3, 1)
                    Call IniDraw(3, 15, 2)
                    Call IniDraw(15, 15, 3)
                    MoveStep = 4
                Case 4
                    Call IniDraw(15, 3, 1)
                    Call IniDraw(3, 15, 2)
                    Call IniDraw(15, 15, 3)
                    Call IniDraw(3, 3, 4)
                    MoveStep = 5
                Case 5
                    Call IniDraw(15, 3, 1)
                    Call IniDraw(3, 15, 2)
                    Call IniDraw(15, 15, 3)
                    Call IniDraw(3, 3, 4)
                    Call IniDraw(9, 9, 5)
                    MoveStep = 6
                Case 6
                    Call IniDraw(15, 3, 1)
                    Call IniDraw(3, 15, 2)
                    Call IniDraw(15, 15, 3)
                    Call IniDraw(3, 3, 4)
                    Call IniDraw(15, 9, 5)
                    Call IniDraw(3, 9, 6)
                    MoveStep = 7
                Case 7
                    Call IniDraw(15, 3, 1)
                    Call IniDraw(3, 15, 2)
                    Call IniDraw(15, 15, 3)
                    Call IniDraw(3, 3, 4)
                    Call IniDraw(15, 9, 5)
                    Call IniDraw(3, 9, 6)
                    Call IniDraw(9, 9, 7)
                    MoveStep = 8
                Case 8
                    Call IniDraw(15, 3, 1)
                    Call IniDraw(3, 15, 2)
                    Call IniDraw(15, 15, 3)
                    Call IniDraw(3, 3, 4)
                    Call IniDraw(15, 9, 5)
                    Call IniDraw(3, 9, 6)
                    Call IniDraw(9, 3, 7)
                    Call IniDraw(9, 15, 8)
                    MoveStep = 9
                Case 9
                    Call IniDraw(15, 3, 1)
                    Call IniDraw(3, 15, 2)
                    Call IniDraw(15, 15, 3)
                    Call IniDraw(3, 3, 4)
                    Call IniDraw(15, 9, 5)
                    Call IniDraw(3, 9, 6)
                    Call IniDraw(9, 3, 7)
                    Call IniDraw(9, 15, 8)
                    Call IniDraw(9, 9, 9)
                    MoveStep = 10
            End Select
        End If

        ' G_HANDY 0 or 1 gives the same stone kind and first move together. For 2 or more,
        ' G_HandyOp 1 moves first with Kuroban False and 2 moves second with Kuroban True. Other
        ' values leave both flags as they were.
        If G_HANDY = 0 Then
            If G_HandyOp = 2 Then
                Kuroban = False
                Senban = False
            Else
                Kuroban = True
                Senban = True
            End If
        ElseIf G_HANDY = 1 Then
            If G_HandyOp = 1 Then
                Kuroban = False
                Senban = False
            Else
                Kuroban = True
                Senban = True
            End If
        Else
            If G_HandyOp = 1 Then
                Kuroban = False
                Senban = True
            ElseIf G_HandyOp = 2 Then
                Kuroban = True
                Senban = False
            End If
        End If
        ' Kuro shares the stone kind outside this form.
        Kuro = Kuroban

        If Kuroban = True Then
            Label3.Text = FigtAf
            Label4.Text = FigtBf
            Label3.BackColor = System.Drawing.Color.Lime
        Else
            Label4.Text = FigtAf
            Label3.Text = FigtBf
            Label4.BackColor = System.Drawing.Color.Lime
        End If

        If Senban = True Then
            Text4.Text = "先番開始してください。"
            Teban = True
        Else
            Text4.Text = "後番開始してください。"
            Teban = False
        End If

        ' Drawn through CreateGraphics, so Taikyoku_Paint must redraw it after any repaint.
        g2 = Picture1.CreateGraphics
        myBrush = New System.Drawing.SolidBrush(System.Drawing.Color.Goldenrod)
        g2.FillRectangle(myBrush, 0, 0, 321, 341)

        '背景gridを描き
        myPen = New System.Drawing.Pen(System.Drawing.Color.Black)
        wx = 17
        wy = 18
        For i = 0 To 18
            ' Horizontal line i is at y=9+18i+1. Example: row 0 is at y=10, from x=9.5 to x=313.5.
            g2.DrawLine(myPen, wx / 2 + 1, wy / 2 + wy * i + 1, 321 - wx / 2 + 1, wy / 2 + wy * i + 1)
        Next i
        For j = 0 To 18
            g2.DrawLine(myPen, wx / 2 + wx * j + 1, wy / 2 + 1, wx / 2 + wx * j + 1, 345 - wy / 2 + 1)
        Next j
        myBrush.Dispose()
        myPen.Dispose()
        g2.Dispose()
        '座標(数字とアルファベット)を描く
        g1 = Me.CreateGraphics
        FontA = New System.Drawing.Font("Arial", 9)
        myBrush = New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        For i = 1 To 19
            If i < 10 Then
                ' Two-digit labels start 4 px further left so they stay centred over their column.
                g1.DrawString(CStr(i), FontA, myBrush, 18 + wx / 2 + wx * (i - 1), 8)
            Else
                g1.DrawString(CStr(i), FontA, myBrush, 14 + wx / 2 + wx * (i - 1), 8)
            End If
        Next i
        For j = 1 To 19
            If j < 10 Then
                g1.DrawString(CStr(j), FontA, myBrush, 9, 18 + wy / 2 + wy * (j - 1))
            Else
                g1.DrawString(CStr(j), FontA, myBrush, 4, 18 + wy / 2 + wy * (j - 1))
            End If
        Next j
        FontA.Dispose()
        myBrush.Dispose()
        g1.Dispose()

        '終局ボタン、登録ボタン、戻りボタンは使用禁止
        cmdDecEnd.Enabled = False
        cmdReg.Enabled = False
        cmdReturn.Enabled = False
        'メッセージ送信候補リスト
        List1.Items.Add("なし")
        List1.Items.Add("了解")
        List1.Items.Add("終局にします")
        List1.Items.Add("続行します")
        List1.Items.Add("負けました")
        List1.Items.Add("黒勝ちです")
        List1.Items.Add("白勝ちです")
        List1.Items.Add("有難うございました")
        List1.Items.Add("再度ﾁｪｯｸをお願いします")

        CHNGE1 = False
        f5Op1Status = False
        f5Op2Status = False
        f5Op3Status = False
        connect = False

        ' The first tick after 1 second runs the TimeMode0 branch of Timer1_Tick, which sets Start
        ' and shows the start prompt.
        Timer1.Interval = 1000 'tformは１分、秒
        Timer1.Enabled = True
        Timer2.Interval = 2000

        giCalc = New TerritoryCalculator
        tcpsock = New GameServerClient

    End Sub

    ''' <summary>
    ''' Chooses the empty-cell background by position: corners, edges, star points or plain
    ''' interior.
    ''' </summary>
    Private Function gimage(ByVal index As Short) As System.Drawing.Image

        Dim x, y As Short

        x = index Mod 19
        y = index \ 19

        If x = 0 And y = 0 Then
            gimage = Image11.Image
        ElseIf x = 0 And y < 18 Then
            gimage = Image12.Image
        ElseIf x = 0 And y = 18 Then
            gimage = Image13.Image
        ElseIf x < 18 And y = 0 Then
            gimage = Image14.Image
        ElseIf x < 18 And y = 18 Then
            gimage = Image15.Image
        ElseIf x = 18 And y = 0 Then
            gimage = Image16.Image
        ElseIf x = 18 And y < 18 Then
            gimage = Image17.Image
        ElseIf x = 18 And y = 18 Then
            gimage = Image18.Image
        Else
            ' Star points are interior cells with column and row in {3, 9, 15}. Example: index 60
            ' is column 3, row 3.
            If x Mod 6 = 3 And y Mod 6 = 3 Then
                gimage = Image20.Image
            Else
                gimage = Image19.Image
            End If
        End If

    End Function

    Private Sub Taikyoku_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim myBrush As System.Drawing.SolidBrush
        Dim wx, wy As Single
        Dim i, j As Short
        Dim FontA As System.Drawing.Font
        Dim g2, g1 As System.Drawing.Graphics
        Dim myPen As System.Drawing.Pen

        ' Redraws the board background, grid and coordinate labels on every form repaint, using
        ' the same geometry as Load.
        g2 = Picture1.CreateGraphics
        myBrush = New System.Drawing.SolidBrush(System.Drawing.Color.Yellow)
        g2.FillRectangle(myBrush, 0, 0, 321, 341)

        '背景gridを描き
        myPen = New System.Drawing.Pen(System.Drawing.Color.Black)
        wx = 17
        wy = 18
        For i = 0 To 18
            g2.DrawLine(myPen, wx / 2 + 1, wy / 2 + wy * i + 1, 321 - wx / 2 + 1, wy / 2 + wy * i + 1)
        Next i
        For j = 0 To 18
            g2.DrawLine(myPen, wx / 2 + wx * j + 1, wy / 2 + 1, wx / 2 + wx * j + 1, 345 - wy / 2 + 1)
        Next j
        myBrush.Dispose()
        myPen.Dispose()
        g2.Dispose()

        '座標(数字とアルファベット)を描く
        g1 = Me.CreateGraphics
        FontA = New System.Drawing.Font("Arial", 9)
        myBrush = New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        For i = 1 To 19
            If i < 10 Then
                g1.DrawString(CStr(i), FontA, myBrush, 18 + wx / 2 + wx * (i - 1), 8)
            Else
                g1.DrawString(CStr(i), FontA, myBrush, 14 + wx / 2 + wx * (i - 1), 8)
            End If
        Next i
        For j = 1 To 19
            If j < 10 Then
                g1.DrawString(CStr(j), FontA, myBrush, 9, 18 + wy / 2 + wy * (j - 1))
            Else
                g1.DrawString(CStr(j), FontA, myBrush, 4, 18 + wy / 2 + wy * (j - 1))
            End If
        Next j

        FontA.Dispose()
        myBrush.Dispose()
        g1.Dispose()

    End Sub

    Private Sub Form_Terminate()
        toriC = Nothing
        giCalc = Nothing
        tcpsock = Nothing
    End Sub

    ''' <summary>
    ''' Turns the scorer's count into a result message. win 0 adds Text3 and subtracts Text2; win 1
    ''' adds Text2 and subtracts Text3. Example: win 0, count 10, Text3 5, Text2 3 gives 12.
    ''' </summary>
    Private Sub calcReady(ByRef win As Short, ByRef count As Short)
        'count:黒目　win:黒勝ち（0)　白勝ち（1)
        Dim mgt As Short

        If win = 0 Then
            mgt = count + CShort(Text3.Text) - CShort(Text2.Text)
            If mgt > 0 Then
                Text4.Text = "黒　" & mgt & "目勝ち"
                ' Selecting the item also sets CHNGE1, so cmdMsg can send the result at once.
                List1.SelectedIndex = 5
                Text6.Text = CStr(mgt)
            Else
                Text4.Text = "白　" & -mgt & "目勝ち"
                List1.SelectedIndex = 6
                Text6.Text = CStr(mgt)
            End If
        Else
            mgt = count + CShort(Text2.Text) - CShort(Text3.Text)
            If mgt >= 0 Then
                Text4.Text = "白　" & mgt & "目勝ち"
                List1.SelectedIndex = 6
                Text6.Text = CStr(mgt)
            Else
                Text4.Text = "黒　" & -mgt & "目勝ち"
                List1.SelectedIndex = 5
                Text6.Text = CStr(1 - mgt)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Converts the reported cell index to a 1-based column-row pair for the message. Example: ind
    ''' 45 shows 8-3.
    ''' </summary>
    Private Sub dameExist(ByRef ind As Short, ByRef flag As Short)
        Dim ix, iy As Short

        ix = ind Mod 19
        iy = ind \ 19

        If flag = 0 Then
            MsgBox("ダメが残っています　" & ix + 1 & "-" & iy + 1 & "　付近")
        ElseIf flag = 1 Then
            MsgBox("ダメが残っています　" & ix + 1 & "-" & iy + 1 & "　付近")
        ElseIf flag = 2 Then
            MsgBox("ダメ詰が正しくありません")
        End If

    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged

		CHNGE1 = True

	End Sub
	
	Private Sub tcpSock_Close()
        tcpsock.Close()
        connect = False
	End Sub
	
	''' <summary>
	''' Every 2 seconds while enabled, asks the server for pending commands, sending G_STATUS with
	''' the request.
	''' </summary>
	Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick

        tcpconnectAction(svrName, 80)

        tcpsock.SendData("GET " & URL & "?CMD=" & "PO" & myID & ":" & hisID & ":" & CStr(G_STATUS) & vbCrLf)

    End Sub

    Private Sub Help_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Help.Click
        Dim strFile As String
        Dim strPath As String
        Dim strCmd As String
        Dim lngReturn As Integer

        strCmd = "Open"
        strFile = "Indexpage.htm"
        strPath = My.Application.Info.DirectoryPath & "\Help"

        ' Opens the help page from the Help folder with the shell's default handler.
        lngReturn = ShellExecute(Me.Handle.ToInt32, strCmd, strFile, vbNullChar, strPath, 1)

    End Sub

    ''' <summary>
    ''' In normal play a click places a stone through Utsu. In dame-filling mode an empty cell gets
    ''' a stone whose kind follows MoveCount parity. In hama-filling mode an empty cell gets one
    ''' from the selected pile; an occupied cell is toggled to a marked image.
    ''' </summary>
    Private Sub Image1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image1.Click
        Dim iX1, iY1 As Short
        Dim index As Short
        Dim Temp As Boolean
        Dim f_change, ChngeStat As Boolean

        index = Image1.GetIndex(eventSender)

        Temp = False
        ChngeStat = False

        ' Normal play needs the start prompt to have run and the end not yet declared.
        If Option1.Checked = False And Option2.Checked = False And Option3.Checked = False And Start = True Then
            If endManage = False Then
                Utsu(index)
            End If
        Else
            If Ists(index) = 0 Then
                If Option1.Checked = True Then

                    ' Stone kind alternates with MoveCount parity and flips when Kuroban and
                    ' Senban are not both True.
                    If MoveCount Mod 2 = 1 Then

                        If Kuroban = True And Senban = True Then
                            Image1(index).Image = Image2.Image
                            Image1(index).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                            Ists(index) = 17
                            MoveCount = MoveCount + 1
                            ChngeStat = True
                        Else
                            Image1(index).Image = Image3.Image
                            Image1(index).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                            Ists(index) = 18
                            MoveCount = MoveCount + 1
                        End If

                    Else

                        If Kuroban = True And Senban = True Then
                            Image1(index).Image = Image3.Image
                            Image1(index).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                            Ists(index) = 18
                            MoveCount = MoveCount + 1
                        Else
                            Image1(index).Image = Image2.Image
                            Image1(index).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                            Ists(index) = 17
                            MoveCount = MoveCount + 1
                            ChngeStat = True
                        End If

                    End If
                    Temp = True
                End If

                ' The pile with the Fixed3D border decides the kind and is decremented; Label6
                ' takes from Text2, Label7 from Text3.
                If Option2.Checked = True Then
                    If Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D Then
                        Image1(index).Image = Image2.Image
                        Image1(index).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                        Ists(index) = 17
                        Text2.Text = Val(Text2.Text) - 1
                        ChngeStat = True
                        f_change = True
                        Temp = True
                    ElseIf Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D Then
                        Image1(index).Image = Image3.Image
                        Image1(index).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                        Ists(index) = 18
                        Text3.Text = Val(Text3.Text) - 1
                        f_change = True
                        Temp = True
                    End If
                    ' An emptied pile loses its selection, so it cannot be taken from again.
                    If Val(Text2.Text) = 0 Then Label6.BorderStyle = System.Windows.Forms.BorderStyle.None
                    If Val(Text3.Text) = 0 Then Label7.BorderStyle = System.Windows.Forms.BorderStyle.None
                End If

                ' ChngeStat picks code base 0 for a 17 stone, 19 otherwise.
                If ChngeStat = True Then
                    StoneX(MoveStep) = 0
                Else
                    StoneX(MoveStep) = 19
                End If

                StoneX(MoveStep) = StoneX(MoveStep) + index Mod 19 + 1
                StoneY(MoveStep) = index \ 19 + 1
                iX1 = StoneX(MoveStep)
                iY1 = StoneY(MoveStep)

                '駒の交換が行われたときは無限ループ防止のため手番データの送信は行わない
                If Temp = True Then
                    Call Transmitt(MoveStep + 1, iX1, iY1)
                End If
            End If
        End If

        ' f_change stays False unless a pile stone was just placed, so this only toggles existing
        ' 17/18 stones to 21/22.
        If Option2.Checked = True And f_change = False Then
            If Ists(index) = 17 Then
                Image1(index).Image = Image6.Image
                Image1(index).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                Ists(index) = 21
            ElseIf Ists(index) = 18 Then
                Image1(index).Image = Image7.Image
                Image1(index).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                Ists(index) = 22
            End If
        End If

    End Sub

    Private Sub Image1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image1.DoubleClick
        Dim index As Short

        index = Image1.GetIndex(eventSender)
        ' Removal goes through Toru, which counts and, in a post-game mode, sends it.
        Call Toru(index)
    End Sub

	''' <summary>
	''' Completes a rearranging move: copies the dragged image and state to an empty target, sends
	''' its placement code, then clears the source cell.
	''' </summary>
	Private Sub Image1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Image1.DragDrop
		Dim index As Short
        Dim iX2, iY2 As Short

		index = Image1.GetIndex(sender)
		If Option3.Checked = True Then
            ' Dropping on the source cell or an occupied cell is refused.
            If index <> IndexP And Ists(index) = 0 Then
                Image1(index).Image = CType(e.Data.GetData(System.Windows.Forms.DataFormats.Bitmap), Image)
                Ists(index) = Ists(IndexP)
                Image1(index).SizeMode = Windows.Forms.PictureBoxSizeMode.StretchImage
                ' States 17 and 19 use code base 0, the others base 19.
                If Ists(IndexP) = 17 Or Ists(IndexP) = 19 Then StoneX(MoveStep) = 0 Else StoneX(MoveStep) = 19
                StoneX(MoveStep) = StoneX(MoveStep) + index Mod 19 + 1
                StoneY(MoveStep) = index \ 19 + 1
                iX2 = StoneX(MoveStep)
                iY2 = StoneY(MoveStep)
                Transmitt(MoveStep + 1, iX2, iY2)
                Image1(IndexP).Image = gimage(IndexP)
                Ists(IndexP) = 0
                Image1(IndexP).SizeMode = Windows.Forms.PictureBoxSizeMode.CenterImage
                Image1(index).Visible = True
            Else
                e.Effect = System.Windows.Forms.DragDropEffects.None
            End If
        End If
	End Sub
	
	''' <summary>
	''' Only bitmap payloads, as started by Image1_MouseDown, may be dropped.
	''' </summary>
	Private Sub Image1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Image1.DragEnter
        If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Bitmap) Then
            e.Effect = System.Windows.Forms.DragDropEffects.Move
        Else
            e.Effect = System.Windows.Forms.DragDropEffects.None
        End If
	End Sub
	
	Private Sub Image1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image1.MouseDown
		Dim index As Short
        Dim st As Short
        Dim iX1, iY1 As Short

        index = Image1.GetIndex(eventSender)
		
        If Option3.Checked = True And Ists(index) <> 0 Then
            IndexP = index
            ' DoDragDrop does not return until the drop ends, so Image1_DragDrop has already run
            ' when the lines below execute.
            Image1(index).DoDragDrop(New System.Windows.Forms.DataObject(System.Windows.Forms.DataFormats.Bitmap, Image1(index).Image), System.Windows.Forms.DragDropEffects.Move)
            st = MoveStep 'この着手の手番でデータを埋める

            ' The source code is 57+column if the source cell is still occupied, or 38+column if
            ' the drop emptied it. It is sent as step MoveStep-1.
            If Ists(index) <> 0 Then
                iX1 = index Mod 19 + 1 + 19 + 38
            Else
                iX1 = index Mod 19 + 1 + 38
            End If
            iY1 = index \ 19 + 1
            Call Transmitt(st, iX1, iY1)

        End If

    End Sub

    Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
        ' A pile can be selected only in hama-filling mode and while it still has stones.
        If Option2.Checked = True And Val(Text2.Text) > 0 Then
            Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        End If
    End Sub

    Private Sub Label7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label7.Click
        If Option2.Checked = True And Val(Text3.Text) > 0 Then
            Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        End If
    End Sub

	
    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        Dim Mydoc As String

        ' Radio buttons also raise this when unchecked; only the newly checked one acts.
        If eventSender.Checked Then
            If Option1.Checked = True Then
                Call MsgBox("ダメを順に詰めて行ってください。", MsgBoxStyle.OkOnly, "ダメ詰め")
                f5Op1Status = True
                Mydoc = "GET " & URL & "?CMD=" & "S1" & myID & ":" & hisID & ":OP1" & vbCrLf

                tcpconnectAction(svrName, 80)
                tcpsock.SendData(Mydoc)

                ' Scoring is allowed only in hama-filling mode.
                cmdCalc.Enabled = False

            End If
        End If
	End Sub
	
	Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        Dim Mydoc As String

        If eventSender.Checked Then
            If Option2.Checked = True Then
                Call MsgBox("白または黒の ハマ石のラベルをｸﾘｯｸしてから 地に埋めて行ってください。", MsgBoxStyle.OkOnly, "ハマ埋め")
                f5Op2Status = True
                Mydoc = "GET " & URL & "?CMD=" & "S2" & myID & ":" & hisID & ":OP2" & vbCrLf

                tcpconnectAction(svrName, 80)
                tcpsock.SendData(Mydoc)

                cmdCalc.Enabled = True

            End If
        End If
	End Sub
	
    Private Sub Option3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option3.CheckedChanged
        Dim Mydoc As String

        If eventSender.Checked Then
            If Option3.Checked = True Then
                Call MsgBox("並べ替えを行ってください。", MsgBoxStyle.OkOnly, "並べ替え")
                f5Op3Status = True

                Mydoc = "GET " & URL & "?CMD=" & "S3" & myID & ":" & hisID & ":OP3" & vbCrLf

                tcpconnectAction(svrName, 80)
                tcpsock.SendData(Mydoc)

                cmdCalc.Enabled = False

            End If
        End If
    End Sub
	
	''' <summary>
	''' Drives the start prompt, the minute clock and the byoyomi countdown. A timeout sends FL code
	''' 3 and unlocks registration and return.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		'時間制限処理
		Dim retbuf As String
        Dim retbuf1 As String

        ' Runs once on the first tick: the second player starts polling for the first move and the
        ' timer stops.
        If TimeMode0 = True Then
            If Senban = False Then Timer2.Enabled = True '後番の場合は通信開始
            Timer1.Enabled = False
            Start = True
            Call MsgBox("開始してください")
        End If
        ' In minute mode a minute is taken on the tick where nxtmcnt is 0.
        If TimeMode1 = True And nxtmcnt = 0 Then
            MyTime = MyTime - 1
            nxtmcnt = nxtmcnt + 1
            Text5.Text = "残り" & vbCrLf & CStr(MyTime) & "分"
            ' At zero minutes the clock drops to byoyomi: 30 seconds per move, ticking every
            ' second.
            If MyTime = 0 Then
                TimeMode1 = False
                TimeMode2 = True
                Text4.Text = "秒読みに入りました。 一手 30秒以内"
                MyTime = 30
                Timer1.Interval = 1000
                Beep()
            End If
        Else
            ' Every tick not handled above passes through here; in byoyomi each one takes a
            ' second.
            nxtmcnt = nxtmcnt + 1
            If nxtmcnt > 1 Then nxtmcnt = 0
            If TimeMode2 = True Then
                MyTime = MyTime - 1
                Text5.Text = "残り" & vbCrLf & CStr(MyTime) & "秒"
                If MyTime = 0 Then '時間切れ
                    retbuf = "時間切れ!。 " & FigtAf & " さんの 負けです。"
                    MsgBox(retbuf)
                    retbuf1 = "GET " & URL & "?CMD=" & "FL" & myID & ":" & hisID & ":3" & vbCrLf
                    tcpconnectAction(svrName, 80)
                    tcpsock.SendData(retbuf1)
                    TimeMode2 = False
                    Timer2.Enabled = True
                    cmdReg.Enabled = True
                    cmdReturn.Enabled = True
                    Smax = MoveStep
                End If
            End If
        End If

    End Sub

	''' <summary>
	''' Reports a forbidden move (1) or ko violation (2) to the peer with FL. Any code then
	''' re-enables polling, unlocks registration and return, and fixes Smax.
	''' </summary>
	Private Sub toriC_doHansoku(ByRef e As Short) Handles toriC.doHansoku
        Dim Mydoc As String

        If e = 1 Then
            MsgBox("禁じ手です。負け")
            Mydoc = "GET " & URL & "?CMD=" & "FL" & myID & ":" & hisID & ":1" & vbCrLf
            tcpconnectAction(svrName, 80)
            tcpsock.SendData(Mydoc)
        ElseIf e = 2 Then
            MsgBox("劫禁じ手です。負け")
            Mydoc = "GET " & URL & "?CMD=" & "FL" & myID & ":" & hisID & ":2" & vbCrLf
            tcpconnectAction(svrName, 80)
            tcpsock.SendData(Mydoc)
        End If
        Timer2.Enabled = True
        cmdReg.Enabled = True
        cmdReturn.Enabled = True
        Smax = MoveStep

    End Sub

	''' <summary>
	''' Removes the number of stones toriC reports, taking each cell from toriC.Gets in turn.
	''' </summary>
	Private Sub toriC_getReady(ByRef count As Short) Handles toriC.getReady
		Dim iX, i As Short

		For i = 1 To count
            iX = toriC.Gets(0, 0)
			Call Toru(iX)
		Next i
		
	End Sub

    ''' <summary>
    ''' Called before every SendData; each command uses its own connection.
    ''' </summary>
    Private Sub tcpconnectAction(ByVal serverName As String, ByRef port As Short)

        tcpsock.RemoteHost = serverName
        tcpsock.RemotePort = port
        tcpsock.Connect(serverName, port)

    End Sub

    ''' <summary>
    ''' Splits a reply of the form SSid:rest, where SS is the status. It records the peer ID and
    ''' acts on C0 moves, OK, NG, M1 messages, S1–S3 mode toggles and FL game ends.
    ''' </summary>
    Public Sub Datarecieve(ByRef strBuf As String)

        Dim retbuf, retbuf1 As String
        Dim ip As Short
        Dim imcp As Integer
        Dim isent, ixsent, iysent As Short
        Dim status As String

        ' Example: "C0abc:4*1704" gives ip 6, hisID "abc", retbuf "4*1704". With no colon, retbuf
        ' is the whole reply and hisID is kept.
        ip = InStr(strBuf, ":")
        If ip > 0 Then hisID = Mid(strBuf, 3, ip - 3)

        retbuf = Mid(strBuf, ip + 1)
        status = VB.Left(strBuf, 2)

        If status = "C0" Then
            If silent = False Then Timer2.Enabled = False
            isent = InStr(retbuf, "*")
            ixsent = CShort(VB.Left(retbuf, isent - 1))
            ' Continuing the example, iysent is &H17=23 and isent becomes &H04=4, so Utareru
            ' receives X 23, Y 4.
            iysent = CShort("&H" & Trim(Mid(retbuf, isent + 1, 2)))
            isent = CShort("&H" & Trim(Mid(retbuf, isent + 3, 2)))
            Call Utareru(ixsent, iysent, isent)
        ElseIf status = "OK" Then
            ' An acknowledgement resumes polling after the local move, unless the end has been
            ' declared.
            If retbuf = "了解" And endManage = False Then
                Timer2.Enabled = True
            End If
            If fightendRg = True Or fightendRt = True Then
                Timer2.Enabled = False
                If fightendRg = True Then
                    fightendRg = False
                Else
                    fightendRt = False
                End If
                connect = False
                tcpsock.Close()
            End If
        ElseIf status = "NG" Then
            ' Turning the timer off and on restarts its 2-second wait.
            Timer2.Enabled = False
            Timer2.Enabled = True
        ElseIf status = "M1" Then
            ' The first character is the sender's list index, so it must stay a single digit.
            isent = CShort(VB.Left(retbuf, 1))
            retbuf1 = Mid(retbuf, 2)
            Text4.Text = "R:" & retbuf1
            ' The peer agreed (index 1) to an ending proposed locally: G_STATUS becomes 3 and the
            ' end buttons unlock.
            If endstatus = True And isent = 1 Then
                G_STATUS = 3
                Timer2.Enabled = False
                cmdDecEnd.Enabled = True
                cmdReg.Enabled = True
                cmdReturn.Enabled = True
            End If
            If endstatus = True And isent = 3 Then endstatus = False
            If isent = 4 Or isent = 5 Or isent = 6 Then
                Timer2.Enabled = True
                cmdReg.Enabled = True
                cmdReturn.Enabled = True
                If isent = 4 Then Smax = MoveStep
            End If
            ' The peer declared the end; polling continues through board edits because silent is
            ' set.
            If isent = 9 Then
                Smax = MoveStep
                silent = True
                Timer2.Enabled = True
            End If
            Dim filename As String
            filename = My.Application.Info.DirectoryPath & "\ding.wav"
            imcp = PlaySound(filename, 0, SND_FILENAME Or SND_ASYNC)
        ElseIf status = "S1" Then
            ' A second S1 while the mode is on turns it off; the same applies to S2 and S3 below.
            If f5Op1Status = False Then
                Text4.Text = "ダメ積めを開始します。"
                f5Op1Status = True
                f5Op2Status = False
                f5Op3Status = False
            Else
                f5Op1Status = False
            End If
        ElseIf status = "S2" Then
            If f5Op2Status = False Then
                Text4.Text = "ハマ石を埋めます。"
                f5Op1Status = False
                f5Op2Status = True
                f5Op3Status = False
            Else
                f5Op2Status = False
            End If
        ElseIf status = "S3" Then
            If f5Op3Status = False Then
                Text4.Text = "並べ替えを行います。"
                f5Op1Status = False
                f5Op2Status = False
                f5Op3Status = True
            Else
                f5Op3Status = False
            End If
        ElseIf status = "FL" Then
            Dim buf As String
            buf = Mid(retbuf, 1, 1)
            If buf = "0" Then
                Text4.Text = "終了します。"
                G_STATUS = 3
            ElseIf buf = "1" Then
                Text4.Text = "相手反則負け(禁じ手)。"
            ElseIf buf = "2" Then
                Text4.Text = "相手反則負け(劫違反)。"
            ElseIf buf = "3" Then
                Text4.Text = "相手時間切れ負け。"
            ElseIf buf = "4" Then
                Text4.Text = "強制終了されました。"
            End If
            f5Op1Status = False
            f5Op2Status = False
            f5Op3Status = False
            Timer2.Enabled = False
            cmdDecEnd.Enabled = False
            cmdReg.Enabled = True
            cmdReturn.Enabled = True
            Smax = MoveStep
        End If

    End Sub


    Private Sub tcpsock_Closed() Handles tcpsock.Closed
        tcpsock.Close()
        connect = False
    End Sub

    Private Sub tcpsock_Connected() Handles tcpsock.Connected
    End Sub


    ''' <summary>
    ''' Keeps only the text between &lt;BODY&gt; and &lt;/BODY&gt; and passes it on. Example:
    ''' "&lt;HTML&gt;&lt;BODY&gt;OK:了解&lt;/BODY&gt;" becomes "OK:了解".
    ''' </summary>
    Private Sub tcpsock_DataArrival(ByVal bytesTotal As Integer) Handles tcpsock.DataArrival
        Dim strBuf As String
        Dim ip As Object

        strBuf = ""

        tcpsock.GetData(strBuf)

        ip = InStr(strBuf, "<BODY>")
        strBuf = Mid(strBuf, ip + 6)
        If ip > 0 Then
            ip = InStr(strBuf, "</BODY>")
            ' A reply cut before </BODY> is dropped, as the lobby does.
            If ip > 0 Then
                strBuf = VB.Left(strBuf, ip - 1)
                Call Datarecieve(strBuf)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Turns the scorer's count into the margin shown in Text4 and Text6. win 0 adds Text3 and
    ''' subtracts Text2; win 1 adds Text2 and subtracts Text3. Example: win 1, count 4, Text2 2,
    ''' Text3 9 gives -3, so item 5 is selected with Text6 3.
    ''' </summary>
    Private Sub giCalc_calcReady(ByRef win As Short, ByRef count As Short) Handles giCalc.calcReady
        'count:黒目　win:黒勝ち（0)　白勝ち（1)
        Dim mgt As Short

        If win = 0 Then
            mgt = count + CShort(Text3.Text) - CShort(Text2.Text)
            If mgt > 0 Then
                Text4.Text = "黒　" & mgt & "目勝ち"
                List1.SelectedIndex = 5
                Text6.Text = CStr(mgt)
            Else
                Text4.Text = "白　" & -mgt & "目勝ち"
                List1.SelectedIndex = 6
                Text6.Text = CStr(-mgt)
            End If
        Else
            mgt = count + CShort(Text2.Text) - CShort(Text3.Text)
            If mgt >= 0 Then
                Text4.Text = "白　" & mgt & "目勝ち"
                List1.SelectedIndex = 6
                Text6.Text = CStr(mgt)
            Else
                Text4.Text = "黒　" & -mgt & "目勝ち"
                List1.SelectedIndex = 5
                Text6.Text = CStr(-mgt)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Flags 0 and 1 point to the 1-based column-row of a remaining point; flag 2 reports incorrect
    ''' dame filling.
    ''' </summary>
    Private Sub giCalc_dameExist(ByRef ind As Short, ByRef flag As Short) Handles giCalc.dameExist
        Dim ix, iy As Short

        ix = ind Mod 19
        iy = ind \ 19

        If flag = 0 Then
            MsgBox("ダメが残っています　" & ix + 1 & "-" & iy + 1 & "　付近")
        ElseIf flag = 1 Then
            MsgBox("ダメが残っています　" & ix + 1 & "-" & iy + 1 & "　付近")
        ElseIf flag = 2 Then
            MsgBox("ダメ詰が正しくありません")
        End If

    End Sub

	Private Sub tcpsock_Err(ByVal Discription As String) Handles tcpsock.Err

	End Sub
End Class
