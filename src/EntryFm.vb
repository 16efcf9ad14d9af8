' Runs the lobby of a networked go game: it connects to a web server, registers a name and rank,
' picks or accepts an opponent, agrees handicap and colour, and then hands off to the game form.
' Every request is a one-line GET whose CMD value starts with a two-letter command. Replies are
' cut out of the HTML body by tcpsock_DataArrival and dispatched by Datarecieve. Progress is kept
' in IgoModule.G_STATUS (0 registering, 1 choosing, 2 negotiating) and in the form's Boolean
' flags, and both Datarecieve and the polling timer read that status. polTimer asks the server for
' news between user actions, so several handlers stop it before sending and restart it afterwards.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class EntryFm
	Inherits System.Windows.Forms.Form
	'Common Module Variables
	Private HANDY As Short ''対局者のねがったハンディ
	''' <summary>
	''' Together with HANDY above, this holds the terms that cmdStart_Click passes on. HANDY counts
	''' from 0 for タイ upward. HandyOP is 1 or 2 once a side is fixed, and 0 while Option5 is
	''' checked.
	''' </summary>
	Private HandyOP As Short ''対局者のねがったハンディOP
	'' *** 以 降 に Private 共通変数定義  ***
	Private Wait As Boolean
	''' <summary>
	''' Wait turns True on the first connection and gates Entry_Click. Selct means a player list
	''' arrived, and Fightselct means this side picked the opponent, which decides the C4 branch.
	''' </summary>
	Private Selct As Boolean
	Private Fightselct As Boolean
	''' <summary>
	''' connect is True while a connection is up; tcpsock_Closed reads it to decide whether to
	''' reconnect.
	''' </summary>
	Private connect As Boolean
	''' <summary>
	''' Nego means an opponent is confirmed; AcceptOK means terms were received and may be accepted.
	''' </summary>
	Private Nego As Boolean
	Private READY As Boolean
	Private AcceptOK As Boolean
	''' <summary>
	''' CHNGE1 to CHNGE4 mark that the name, rank, handicap or comment was changed by the user;
	''' cmdTxtSend_Click clears CHNGE3 and CHNGE4 once sent.
	''' </summary>
	Private CHNGE1 As Boolean
	Private CHNGE2 As Boolean
	Private CHNGE3 As Boolean
	Private CHNGE4 As Boolean
	''' <summary>
	''' This is the opposite of HandyOP and is what goes to the server, so the receiver reads the
	''' colour from its own side.
	''' </summary>
	Private SvrHandyOp As Short ''対局相手がねがったハンディOP
	Private RecID As String
	Private MyName As String
	Private HisName As String
	Private DclTalent As String
	Private DclHdy As String
	Private strBufA As String
	''' <summary>
	''' L_FigtAf and L_FigtBf are this side's and the opponent's names for the game; Load gives them
	''' placeholder text until real names are known.
	''' </summary>
	Private L_FigtAf As String
	Private L_FigtBf As String
	Private CNT As Short
	''' <summary>
	''' cmtIndex is the index of the txtComment item picked last, which is what cmdTxtSend_Click
	''' sends.
	''' </summary>
	Private cmtIndex As Short
	
	Private WithEvents tcpsock As GameServerClient
	
	''' <summary>
	''' A reply is two command letters, an ID up to the first ':' and a payload after it. For
	''' example "OK12:登録完" gives command OK, ID "12" and payload "登録完". Without a ':' the ID field
	''' is left as it was and the whole reply, command letters included, becomes the payload.
	''' </summary>
	Public Sub Datarecieve(ByRef strBuf As String)
		Dim hdy, hdyOp, point, p, K As Short
		Dim n As Integer
		Dim Fht2, Srv As String
		Dim Fht(49) As String
		
		'' コマンドとVerを分離
		K = InStr(strBuf, ":")
		If K > 0 Then
			IgoModule.hisID = Mid(strBuf, 3, K - 3)
		End If
		strBufA = Mid(strBuf, K + 1)
		
		Srv = VB.Left(strBuf, 2)
		Select Case Srv
			' The payload is a ';'-separated player list, so "a;b;c" yields three entries, and a
			' trailing ';' adds an empty last entry. When p passes the upper bound (50 slots at
			' first), the array grows by 49 more slots.
			Case "C2"
				'' 対局相手の応答受信
				p = 0
				Do 
					K = InStr(strBufA, ";")
					If p > UBound(Fht) Then
						ReDim Preserve Fht(p + 49)
					End If
					If K > 0 Then
						Fht(p) = VB.Left(strBufA, K - 1)
						p = p + 1
					Else
						Fht(p) = strBufA
						p = p + 1
					End If
					strBufA = Mid(strBufA, K + 1)
				Loop While K <> 0
				' The list box is rebuilt only when the entry count differs from what it shows, so
				' a list with the same count but other names leaves it as it is. The last item
				' ends up selected.
				If p <> lstComp.Items.Count Then
					lstComp.Items.Clear()
					For n = 1 To p
						lstComp.Items.Add(Fht(n - 1))
						lstComp.SelectedIndex = lstComp.Items.Count - 1
					Next n
					Wait = False
					Selct = True
				End If
			' C4 counts only while choosing (status 1). The payload is the opponent's name and
			' rank, split at the first space. The side that picked the opponent proposes terms
			' with polling stopped, while the other side polls every 2 s for the proposal; both
			' move to status 2.
			Case "C4"
				If IgoModule.G_STATUS = 1 Then
					ToolStripStatusLabel1.Text = "Fight Person Confirmed"
					'' 申請者が確定し、譲碁せずなら条件決定へ
					K = InStr(strBufA, " ")
					HisName = VB.Left(strBufA, K - 1)
					Fht2 = Mid(strBufA, K + 1)
					L_FigtBf = HisName
					lstLog.Items.Add("R:相手　" & HisName & " " & Fht2)
					lstLog.SelectedIndex = lstLog.Items.Count - 1
					txtYrname.Text = HisName
					txtYrrank.Text = Fht2
					Option2.Checked = False
					Option2.Enabled = False
					Option3.Enabled = True
					Option3.Checked = True
					Nego = True
					If Fightselct Then
						Option5.Enabled = True
						Option6.Enabled = True
						Option7.Enabled = True
						Dcl_Handy.Enabled = True
						txtComment.Enabled = True
						cmdTxtSend.Enabled = True
						polTimer.Interval = 2000
						polTimer.Enabled = False
						FightPerson.Enabled = False
						MsgBox("ハンディ条件決めてください")
						IgoModule.G_STATUS = 2
					Else
						Nego = True
						FightPerson.Enabled = False
						IgoModule.G_STATUS = 2
						'' MAIN LOOP
						MsgBox("相手からのハンディ条件の申入れを待ってください")
						polTimer.Interval = 2000
						polTimer.Enabled = True
					End If
				End If
			' The payload is handicap*colour*label. For "2*1*三目", K is 2 and hdy is 2. point is 2,
			' the position of the second '*' inside the rest, so hdyOp is the single character at
			' position 3, "1", and the label starts at position 5.
			Case "C5"
				'' 条件が決まる
				K = InStr(strBufA, "*")
				hdy = Val(VB.Left(strBufA, K - 1))
				point = InStr(Mid(strBufA, K + 1), "*")
				hdyOp = Val(Mid(strBufA, K + point - 1, 1))
				' For an even game, colour 1 logs this side as black and 2 as white; with a
				' handicap the mapping is reversed.
				If hdy = 0 And hdyOp = 1 Then
					lstLog.Items.Add("R:タイ そちら黒番")
					lstLog.SelectedIndex = lstLog.Items.Count - 1
				End If
				If hdy = 0 And hdyOp = 2 Then
					lstLog.Items.Add("R:タイ そちら白番")
					lstLog.SelectedIndex = lstLog.Items.Count - 1
				End If
				If hdyOp = 1 And hdy <> 0 Then
					lstLog.Items.Add("R:" & Mid(strBufA, K + point + 1) & "置き。そちら白番")
					lstLog.SelectedIndex = lstLog.Items.Count - 1
				ElseIf hdyOp = 2 And hdy <> 0 Then 
					lstLog.Items.Add("R:" & Mid(strBufA, (K + point) + 1) & "置き。そちら黒番")
					lstLog.SelectedIndex = lstLog.Items.Count - 1
				End If
				' The reply controls reopen only after an opponent is confirmed. AcceptOK is set
				' in every case so that a later M0 can re-enable accept.
				If Nego Then
					Option5.Enabled = True
					Option6.Enabled = True
					Option7.Enabled = True
					Dcl_Handy.Enabled = True
					txtComment.Enabled = True
					cmdTxtSend.Enabled = True
					cmdSendAccept.Enabled = True
					Selct = True
				End If
				AcceptOK = True
				' The received values are stored as this side's terms unchanged, because the
				' sender already inverted the colour.
				HANDY = hdy
				HandyOP = hdyOp
				IgoModule.G_HANDY = HANDY
				IgoModule.G_HandyOp = HandyOP
				polTimer.Enabled = False
			' A chat line from the opponent: sending reopens, accept reopens too if terms have
			' arrived, and polling stops.
			Case "M0"
				lstLog.Items.Add("R:" & strBufA)
				lstLog.SelectedIndex = lstLog.Items.Count - 1
				cmdTxtSend.Enabled = True
				If AcceptOK Then cmdSendAccept.Enabled = True
				polTimer.Enabled = False
			' In status 0, "登録完" confirms registration and stores the ID field as myID (the same
			' field was already copied into hisID above). "対局可" moves to status 1 so the opponent
			' list can be used. Exit Sub keeps the status-2 checks below from running.
			Case "OK"
				If IgoModule.G_STATUS = 0 Then
					If strBufA = "登録完" Then
						IgoModule.myID = Mid(strBuf, 3, K - 3)
						polTimer.Enabled = True
						lstLog.Items.Add("R:" & strBufA)
						lstLog.SelectedIndex = lstLog.Items.Count - 1
						'' Disable Resistration Forms
						txtMyname.Enabled = False
						Dcl_Talent.Enabled = False
						Exit Sub
					End If
					If strBufA = "対局可" Then
						IgoModule.G_STATUS = 1
						Option1.Checked = False
						Option1.Enabled = False
						Option2.Checked = True
						Entry.Enabled = False
						FightPerson.Enabled = True
						Option2.Enabled = True
						Exit Sub
					End If
				End If
				' In status 2, "了解" acknowledges a request and restarts polling; if this side
				' already pressed start, the form closes and the game opens. "受入" means the
				' opponent accepted the terms, so only Start stays enabled.
				If IgoModule.G_STATUS = 2 Then
					If strBufA = "了解" Then
						lstLog.Items.Add("R:受付")
						lstLog.SelectedIndex = lstLog.Items.Count - 1
						polTimer.Enabled = True
						If IgoModule.MyStart Then
							polTimer.Enabled = False
							tcpsock.Close()
							Me.Close()
							Taikyoku.Show()
						End If
					End If
					If strBufA = "受入" Then
						lstLog.Items.Add("R:対局条件了解")
						lstLog.SelectedIndex = lstLog.Items.Count - 1
						polTimer.Enabled = False
						cmdTxtSend.Enabled = False
						cmdSendAccept.Enabled = False
						cmdStart.Enabled = True
					End If
				End If
			' An NG while an opponent is picked but not yet confirmed means that player is busy,
			' so the selection is cleared. Any other NG just restarts polling.
			Case "NG"
				If Selct And Not Nego Then
					polTimer.Enabled = False
					Fightselct = False
					MsgBox("既に対局中です。別の相手を選択して下さい")
					ToolStripStatusLabel1.Text = "Not Accepted"
					Selct = False
					polTimer.Enabled = True
				Else
					polTimer.Enabled = False
					polTimer.Enabled = True
				End If
			' This only sets IgoModule.HisStart; nothing on this form changes.
			Case "ST"
				''  相手側が開始ボタンをおした
				IgoModule.HisStart = True
			' The first payload character says how the opponent ended: "0" is normal and "4" is
			' forced, the same code cmdDisconnect_Click sends. Either way the socket closes and
			' the phase controls are disabled, with Connect re-enabled.
			Case "FL"
				Srv = Mid(strBufA, 1, 1) ''相手の終了方法
				If Srv = "0" Then
					lstLog.Items.Add("R:終了します。")
					lstLog.SelectedIndex = lstLog.Items.Count - 1
				ElseIf Srv = "4" Then 
					lstLog.Items.Add("R:強制終了されました。")
					lstLog.SelectedIndex = lstLog.Items.Count - 1
				End If
				polTimer.Enabled = False
				tcpsock.Close()
				connect = False
				cmdDisconnect.Enabled = False
				cmdConnect.Enabled = True
				
				Entry.Enabled = False
				FightPerson.Enabled = False
				
				Option1.Checked = False
				Option2.Checked = False
				Option3.Checked = False
				Option1.Enabled = False
				Option2.Enabled = False
				Option3.Enabled = False
				
				Option5.Enabled = False
				Option6.Enabled = False
				Option7.Enabled = False
				
				txtMyname.Enabled = False
				Dcl_Talent.Enabled = False
				Dcl_Handy.Enabled = False
				txtComment.Enabled = False
		End Select
	End Sub
	
	
	''' <summary>
	''' This works only while no phase option is checked, that is before a session has started.
	''' Otherwise control falls through to ErrorHandler and the failure message shows.
	''' </summary>
	Private Sub cmdConnect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConnect.Click
		IgoModule.URL = txtSvrName.Text
		'' Check URL
		If IgoModule.URL = "" Then
			MsgBox("サーバ名を入力して下さい", MsgBoxStyle.OkOnly)
			Exit Sub
		End If
		On Error GoTo ErrorHandler
		
		If Option1.Checked = False And Option2.Checked = False And Option3.Checked = False Then
			'' Get ServerName
			IgoModule.svrName = Mid(IgoModule.URL, InStr(IgoModule.URL, "//") + 2)
			IgoModule.svrName = VB.Left(IgoModule.svrName, InStr(IgoModule.svrName, "/") - 1)
			
			If IgoModule.svrName = "" Then
				MsgBox("ｻｰﾊﾞURLエラー", MsgBoxStyle.OkOnly)
				Exit Sub
			End If

			
			' Every request opens a new connection on port 80 before sending. Replies come back
			' through tcpsock_DataArrival.
			tcpconnectAction(IgoModule.svrName, 80)
			' Connect stays disabled until Disconnect, an FL reply or a socket error turns it back
			' on.
			cmdConnect.Enabled = False
			cmdSendAccept.Enabled = False
			cmdStart.Enabled = False
			Option1.Enabled = True
			Option1.Checked = True
			Entry.Enabled = True
			Exit Sub
		End If
ErrorHandler: 
		MsgBox("接続ができません。やり直してください。", MsgBoxStyle.OkOnly)
	End Sub
	
	
	''' <summary>
	''' The FL request with end code 4 is sent only while connected. The UI and negotiation flags
	''' are reset either way, so Connect starts over.
	''' </summary>
	Private Sub cmdDisconnect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDisconnect.Click
		If connect Then
			ToolStripStatusLabel1.Text = "Closing..."
			tcpconnectAction(IgoModule.svrName, 80)
			tcpsock.SendData("GET " & IgoModule.URL & "?CMD=FL" & IgoModule.myID & ":" & IgoModule.hisID & ":" & "4" & vbCrLf)
		End If
		Option1.Checked = False
		Option2.Checked = False
		Option3.Checked = False
		Option1.Enabled = False
		Option2.Enabled = False
		Option3.Enabled = False
		
		Option5.Enabled = False
		Option6.Enabled = False
		Option7.Enabled = False
		
		cmdConnect.Enabled = True
		cmdTxtSend.Enabled = False
		cmdSendAccept.Enabled = False
		cmdStart.Enabled = False
		Entry.Enabled = False
		FightPerson.Enabled = False
		connect = False
		Nego = False
		AcceptOK = False
		polTimer.Enabled = False
		ToolStripStatusLabel1.Text = ""
		cmdDisconnect.Enabled = False
	End Sub
	
	
	Private Sub cmdModori_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdModori.Click
		Igoclub.Show()
		Me.Close()
	End Sub
	
	''' <summary>
	''' Sends acceptance ("受入") of the last received terms and allows starting; chat and accept
	''' close.
	''' </summary>
	Private Sub cmdSendAccept_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSendAccept.Click
		''Request Accept Condisions
		tcpconnectAction(IgoModule.svrName, 80)
		tcpsock.SendData("GET " & IgoModule.URL & "?CMD=OK" & IgoModule.myID & ":" & IgoModule.hisID & ":" & "受入" & vbCrLf)
		lstLog.Items.Add("S:条件受入")
		lstLog.SelectedIndex = lstLog.Items.Count - 1
		polTimer.Enabled = False
		cmdTxtSend.Enabled = False
		cmdSendAccept.Enabled = False
		cmdStart.Enabled = True
	End Sub
	
	''' <summary>
	''' Copies the agreed terms and both names into IgoModule before the socket is dropped. tcpsock
	''' is then set to Nothing, so this form sends nothing more.
	''' </summary>
	Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click
		IgoModule.G_HANDY = HANDY
		IgoModule.G_HandyOp = HandyOP
		''対局中の名前
		IgoModule.FigtAf = L_FigtAf
		IgoModule.FigtBf = L_FigtBf
		connect = False
		'' Now　CLOSE socket
		polTimer.Enabled = False
		tcpsock.Close()
		tcpsock = Nothing
		Taikyoku.Show()
		Me.Close()
	End Sub
	
	''' <summary>
	''' Sends either the handicap proposal (CHNGE3) or a chat line (CHNGE4), never both in one
	''' click; a pending handicap wins. The names are captured first for cmdStart_Click.
	''' </summary>
	Private Sub cmdTxtSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTxtSend.Click
		Dim tmp As String
		
		L_FigtAf = txtMyname.Text
		L_FigtBf = txtYrname.Text
		polTimer.Enabled = False
		
		''Message 送信　その他
		If CHNGE3 Then
			' The list holds a blank item first, so the handicap is SelectedIndex - 1. タイ at index
			' 1 gives 0, 三目 at index 4 gives 3, and the blank item gives -1.
			DclHdy = CStr(Dcl_Handy.SelectedIndex - 1)
			HANDY = CShort(Dcl_Handy.SelectedIndex)
			HANDY = HANDY - 1
			If Option5.Checked Then
				If HANDY = 0 Then
					' An even game with Option5 picks a side at random: Rnd is in [0,1), CShort
					' rounds it to 0 or 1, so HandyOP becomes 1 or 2. A real handicap needs
					' Option6 or Option7.
					Randomize()
					HandyOP = CShort(Rnd()) + 1
				Else
					MsgBox("ｵ ｷ または ﾓﾗｲの ｵﾌﾟｼｮﾝ選択をしてください。", MsgBoxStyle.OkOnly)
					Exit Sub
				End If
			ElseIf Option6.Checked Then 
				HandyOP = 1
			ElseIf Option7.Checked Then 
				HandyOP = 2
			Else
				MsgBox("ｵ ｷ または ﾓﾗｲの ｵﾌﾟｼｮﾝ選択をしてください。", MsgBoxStyle.OkOnly)
				Exit Sub
			End If
			
			If HandyOP = 1 Then
				SvrHandyOp = 2
			Else
				SvrHandyOp = 1
			End If
			
			tcpconnectAction(IgoModule.svrName, 80)
			tcpsock.SendData("GET " & IgoModule.URL & "?CMD=C5" & IgoModule.myID & ":" & IgoModule.hisID & ":" & DclHdy & "*" & SvrHandyOp & "*" & VB6.GetItemString(Dcl_Handy, Dcl_Handy.SelectedIndex) & vbCrLf)
			ToolStripStatusLabel1.Text = "Sending"
			lstLog.Items.Add("S:" & VB6.GetItemString(Dcl_Handy, Dcl_Handy.SelectedIndex))
			lstLog.SelectedIndex = lstLog.Items.Count - 1
			' Clearing the flag keeps the same proposal from being resent; picking a handicap
			' again sets the flag.
			CHNGE3 = False
			cmdTxtSend.Enabled = False
			If AcceptOK Then cmdSendAccept.Enabled = False
			polTimer.Enabled = True
			
		ElseIf CHNGE4 Then 
			' Sends the list text at cmtIndex, that is the comment picked last.
			tmp = VB6.GetItemString(txtComment, cmtIndex)
			' ﾒｯｾｰｼﾞ送信
			tcpconnectAction(IgoModule.svrName, 80)
			tcpsock.SendData("GET " & IgoModule.URL & "?CMD=M0" & IgoModule.myID & ":" & IgoModule.hisID & ":" & tmp & vbCrLf)
			ToolStripStatusLabel1.Text = "Sending"
			lstLog.Items.Add("S:" & tmp)
			lstLog.SelectedIndex = lstLog.Items.Count - 1
			CHNGE4 = False
			cmdTxtSend.Enabled = False
			If AcceptOK Then cmdSendAccept.Enabled = False
			polTimer.Enabled = True
		Else
			MsgBox("申し出ﾊﾝﾃﾞｨまたはコメントを入力してください", MsgBoxStyle.OkOnly)
		End If
	End Sub
	
	''' <summary>
	''' Opens the reservation page with the shell's default handler, only before any phase option is
	''' checked; Result is not examined.
	''' </summary>
	Private Sub cmdYoyaku_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdYoyaku.Click
		Dim strWorkingDirectory As String
		Dim strUrl As String
		Dim strOperation As String
		Dim Result As Integer
		If Option1.Checked = False And Option2.Checked = False And Option3.Checked = False Then
			strOperation = "Open"
			strUrl = "http://go-match.example/tiny_cgi/Igo/Igoyoyaku_c.php"
			strWorkingDirectory = ""
			Result = IgoModule.ShellExecute(Me.Handle.ToInt32, strOperation, strUrl, vbNullChar, strWorkingDirectory, 1)
		End If
	End Sub
	
	''' <summary>
	''' HANDY here is the raw index; cmdTxtSend_Click subtracts one before sending.
	''' </summary>
	Private Sub Dcl_Handy_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dcl_Handy.SelectedIndexChanged
		CHNGE3 = True
		HANDY = CShort(Dcl_Handy.SelectedIndex)
		DclHdy = CStr(HANDY)
	End Sub
	
	Private Sub Dcl_Talent_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dcl_Talent.SelectedIndexChanged
		CHNGE2 = True
		DclTalent = Dcl_Talent.SelectedItem.ToString
	End Sub
	
	''' <summary>
	''' Registration needs a typed name, a chosen rank and a name without spaces, since replies
	''' split name from rank at the first space. The C10 request goes out only after the first
	''' connection set Wait; polling then runs every 3 s to await the server's OK.
	''' </summary>
	Private Sub Entry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Entry.Click
		Dim cmd As String
		ToolStripStatusLabel1.Text = "Sending"
		If Not CHNGE1 Then
			MsgBox("名前を入力して下さい。")
			Exit Sub
		End If
		If Not CHNGE2 Then
			MsgBox("申告棋力を選択して下さい。")
			Exit Sub
		End If
		'' A.S.CHECK
		If InStr(MyName, " ") > 0 Then
			MsgBox("名前のスペースを取って下さい")
			Exit Sub
		End If
		If Wait Then
			cmd = "GET " & Trim(IgoModule.URL) & "?CMD=C10" & ":" & MyName & ":" & DclTalent & vbCrLf
			Call tcpconnectAction(IgoModule.svrName, 80)
			Call tcpsock.SendData(cmd)
			lstLog.Items.Add("S:" & txtMyname.Text)
			lstLog.SelectedIndex = lstLog.Items.Count - 1
			''自分の名前
			L_FigtAf = (txtMyname.Text)
			polTimer.Interval = 3000
			polTimer.Enabled = True
		End If
	End Sub
	
	'' 対局者リストー（相手選択）
	Private Sub FightPerson_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles FightPerson.MouseDown
		' Polling stops while the button is held, so a C2 reply cannot clear and refill lstComp
		' before MouseUp reads the selection.
		If FightPerson.Enabled Then
			polTimer.Enabled = False
		End If
	End Sub
	
	''' <summary>
	''' The selected entry reads "ID rest"; the text before the first space becomes hisID and is
	''' sent in a C3 request. Fightselct marks this side as the chooser.
	''' </summary>
	Private Sub FightPerson_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles FightPerson.MouseUp
		Dim t As String
		Dim k As Short
		If lstComp.SelectedIndex >= 0 Then t = VB6.GetItemString(lstComp, lstComp.SelectedIndex)
		If lstComp.SelectedIndex < 0 Or t = "" Then
			MsgBox("対戦相手を選択して下さい。")
			' Polling goes on as it did before the button was pressed.
			polTimer.Enabled = FightPerson.Enabled
			Exit Sub
		End If
		polTimer.Enabled = False
		Fightselct = True
		k = InStr(t, " ")
		IgoModule.hisID = VB.Left(t, k - 1)
		''対戦相手のRGDをセット
		''  ***" ID　と　GD を分離  "
		tcpconnectAction(IgoModule.svrName, 80)
		tcpsock.SendData("GET " & IgoModule.URL & "?CMD=C3" & IgoModule.myID & ":" & IgoModule.hisID & vbCrLf)
		polTimer.Enabled = True
		Fightselct = True ''   対局者確定実行
	End Sub
	
	''****************************************************************
	''                Form Start   Form-Load METHOD
	''****************************************************************
	Private Sub EntryFm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		''
		'' * Common Module Variable *********************
		connect = False
		Wait = False
		Selct = False
		Fightselct = False
		Nego = False
		READY = False
		AcceptOK = False
		CHNGE1 = False
		' Status 0 is the phase in which Datarecieve accepts the registration replies.
		G_STATUS = 0
		'' * Common Module Variable 	 *********************
		MyStart = False
		HisStart = False
		txtMyname.Enabled = False
		Dcl_Talent.Enabled = False
		txtYrname.Enabled = False
		txtYrrank.Enabled = False
		Dcl_Handy.Enabled = False
		txtComment.Enabled = False
		cmdTxtSend.Enabled = False
		cmdSendAccept.Enabled = False
		cmdStart.Enabled = False
		Entry.Enabled = False
		FightPerson.Enabled = False
		Option1.Enabled = False
		Option2.Enabled = False
		Option3.Enabled = False
		
		Option5.Enabled = False
		Option6.Enabled = False
		Option7.Enabled = False
		
		Dcl_Talent.Items.Add("   ")
		Dcl_Talent.Items.Add("6級")
		Dcl_Talent.Items.Add("5級")
		Dcl_Talent.Items.Add("4級")
		Dcl_Talent.Items.Add("3級")
		Dcl_Talent.Items.Add("2級")
		Dcl_Talent.Items.Add("1級")
		Dcl_Talent.Items.Add("初段")
		Dcl_Talent.Items.Add("二段")
		Dcl_Talent.Items.Add("三段")
		Dcl_Talent.Items.Add("四段")
		Dcl_Talent.Items.Add("五段")
		Dcl_Talent.SelectedIndex = 0
		Dcl_Handy.Items.Add("  ")
		Dcl_Handy.Items.Add("タイ")
		Dcl_Handy.Items.Add("先目")
		Dcl_Handy.Items.Add("二目")
		Dcl_Handy.Items.Add("三目")
		Dcl_Handy.Items.Add("四目")
		Dcl_Handy.Items.Add("五目")
		Dcl_Handy.Items.Add("六目")
		Dcl_Handy.Items.Add("七目")
		Dcl_Handy.Items.Add("八目")
		Dcl_Handy.Items.Add("九目")
		Dcl_Handy.SelectedIndex = 0
		txtComment.Items.Add("なし")
		txtComment.Items.Add("了解")
		txtComment.Items.Add("ハンディを少し多くして下さい")
		txtComment.Items.Add("ハンディを少し少なくして下さい")
		txtComment.Items.Add("時間制限設定しますか")
		txtComment.SelectedIndex = 0
		' These resets must follow the SelectedIndex assignments above. Those assignments fire the
		' change handlers and set CHNGE2 to CHNGE4, so the user still has to pick each value.
		CHNGE1 = False
		''フラックを初期しておく
		CHNGE2 = False
		''フラックを初期しておく
		CHNGE3 = False
		''フラックを初期しておく
		CHNGE4 = False
		L_FigtAf = "MyName"
		''対局中のオレの名前
		L_FigtBf = "HisName"
		''対局中のオポンの名前
		ToolStripStatusLabel1.Text = "Ready"
		' The client is created last; its events drive the rest of the form.
		tcpsock = New GameServerClient
	End Sub
	
	Public Sub HDisp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HDisp.Click
	End Sub
	
	
	Public Sub License_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles License.Click
		IgoModule.keyCall()
	End Sub
	
	Private Sub polTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles polTimer.Tick
		
		' Each tick sends PO with myID and the status; hisID is included only from status 2 on,
		' and before that "0" fills the opponent field. A negative status sends nothing.
		If IgoModule.G_STATUS >= 0 And IgoModule.G_STATUS < 2 Then
			'' POLLING
			tcpconnectAction(IgoModule.svrName, 80)
			tcpsock.SendData("GET " & IgoModule.URL & "?CMD=PO" & IgoModule.myID & ":" & "0" & ":" & IgoModule.G_STATUS & vbCrLf)
		ElseIf IgoModule.G_STATUS >= 2 Then 
			'' POLLING
			tcpconnectAction(IgoModule.svrName, 80)
			tcpsock.SendData("GET " & IgoModule.URL & "?CMD=PO" & IgoModule.myID & ":" & IgoModule.hisID & ":" & IgoModule.G_STATUS & vbCrLf)
		End If
	End Sub
	
	''' <summary>
	''' This only records the choice; cmdTxtSend_Click sends it.
	''' </summary>
	Private Sub txtComment_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtComment.SelectedIndexChanged
		CHNGE4 = True
		cmtIndex = txtComment.SelectedIndex
	End Sub
	
	Private Sub Option5_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option5.CheckedChanged
		' Option5 leaves the colour open (0); cmdTxtSend_Click resolves it at random for an even
		' game.
		If eventSender.Checked Then
			HandyOP = 0
		End If
	End Sub
	
	Private Sub Option6_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option6.CheckedChanged
		If eventSender.Checked Then
			HandyOP = 1
		End If
	End Sub
	
	Private Sub Option7_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option7.CheckedChanged
		If eventSender.Checked Then
			HandyOP = 2
		End If
	End Sub
	
	
	''' <summary>
	''' Any edit counts as entering a name, even clearing the box. MyName is trimmed, so
	''' Entry_Click's space check catches only inner spaces.
	''' </summary>
	Private Sub txtMyname_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMyname.TextChanged
		CHNGE1 = True
		L_FigtAf = txtMyname.Text
		MyName = Trim(txtMyname.Text)
	End Sub
	
	
	''****************************************************************
	''               TCP Socket
	''****************************************************************
	Private Sub tcpconnectAction(ByVal svrName As String, ByVal port As Short)
		ToolStripStatusLabel1.Text = "Connecting..."
		tcpsock.Connect(svrName, port)
	End Sub
	
	''' <summary>
	''' If the server closes while connect is True, a new connection opens at once and Connected
	''' sets connect back to True. Otherwise READY and Nego drop.
	''' </summary>
	Private Sub tcpsock_Closed() Handles tcpsock.Closed
		ToolStripStatusLabel1.Text = "Closed"
		tcpsock.Close()
		If connect Then
			tcpconnectAction(IgoModule.svrName, 80)
			ToolStripStatusLabel1.Text = "Ready"
		Else
			READY = False
			Nego = False
		End If
		connect = False
	End Sub
	
	''' <summary>
	''' Each connection re-enables name and rank entry. Focus moves to the name box only on the
	''' first one, because Wait is still False then.
	''' </summary>
	Private Sub tcpsock_Connected() Handles tcpsock.Connected
		SbrMessage.Text = "Connected with" & tcpsock.RemoteHost & ":" & tcpsock.RemotePort
		ToolStripStatusLabel1.Text = "Connected with" & tcpsock.RemoteHost & ":" & tcpsock.RemotePort
		txtMyname.Enabled = True
		If Not Wait Then
			txtMyname.Focus()
		End If
		READY = True
		Wait = True
		Dcl_Talent.Enabled = True
		connect = True
		cmdDisconnect.Enabled = True
	End Sub
	
	''' <summary>
	''' Replies are HTML, and only the text between &lt;BODY&gt; and &lt;/BODY&gt; is passed on. For
	''' example "&lt;HTML&gt;&lt;BODY&gt;OK12:登録完&lt;/BODY&gt;&lt;/HTML&gt;" gives "OK12:登録完". Data
	''' without a closing tag is not dispatched.
	''' </summary>
	Private Sub tcpsock_DataArrival(ByVal bytesTotal As Integer) Handles tcpsock.DataArrival
		Dim comStart As Integer
		Dim commstr As String = ""
		tcpsock.GetData(commstr)
		comStart = InStr(commstr, "<BODY>")
		commstr = Mid(commstr, comStart + 6)
		comStart = InStr(commstr, "</BODY>")
		If comStart > 0 Then
			commstr = VB.Left(commstr, comStart - 1)
			Call Datarecieve(commstr)
		End If
	End Sub
	
	''' <summary>
	''' A socket error closes the socket and reopens Connect while keeping the phase state.
	''' </summary>
	Private Sub tcpsock_Err(ByVal Discription As String) Handles tcpsock.Err
		MsgBox("TCP Error:" & Discription)
		tcpsock.Close()
		ToolStripStatusLabel1.Text = "tcp error " & Discription
		cmdConnect.Enabled = True
	End Sub
	
	''' <summary>
	''' Opens Indexpage.htm from the Help folder beside the program with its associated application.
	''' </summary>
	Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
		Dim strOperation As String = "Open"
		Dim strHelpFileName As String = "Indexpage.htm"
		Dim strWorkingDirectory As String = My.Application.Info.DirectoryPath & "\Help"

		Dim result As Integer = IgoModule.ShellExecute(Me.Handle.ToInt32, strOperation, strHelpFileName, vbNullChar, strWorkingDirectory, 1)

	End Sub


End Class
