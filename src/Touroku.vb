' Registers the current record (IgoModule.KifuRec) under a title in one of four index/data file
' pairs beside the executable, chosen at load by KifuCase and IsWaiting. Load reads the index into
' KifuList. The Text1–Text3 key handlers build the fixed-width fields Hunamef, FigtAf and FigtBf.
' Command1 (insert) or Command2 (replace) then picks the record number KifuNum, and Command3
' writes the data record and rewrites the whole index from the list. Command3 stays disabled until
' Command1 or Command2 has run, and both of those disable themselves.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class Touroku
	Inherits System.Windows.Forms.Form
	
	Dim Kifutitle As String
	''' <summary>
	''' Record position in the random-access data file for the entry being saved; set by Command1 or
	''' Command2, consumed by Command3.
	''' </summary>
	Dim KifuNum As Short
	''' <summary>
	''' Held at exactly 7 characters, and FigtAf and FigtBf at 8, because Command3 cuts them back
	''' out of each list line by column.
	''' </summary>
	Dim Hunamef As String
	Dim FigtAf As String
	Dim FigtBf As String
	Dim FileName1 As String
	Dim FileName2 As String
	Dim FN As String
	Dim Pose As String
	Dim j As Integer
	Dim k As Integer
	Dim KifuRec As String
	Dim KifComment As String
	
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim KifNo As Short
		Kifutitle = Hunamef & " " & FigtAf & Pose & FigtBf
		If KifuList.SelectedIndex < 0 Then
			KifNo = 0
			KifuList.Items.Add((Kifutitle))
			' Record numbers are 1-based counts: with 5 entries the new 6th gets KifuNo(5) = "6".
			KifuNo(KifuList.Items.Count - 1) = CStr(KifuList.Items.Count)
			KifuNum = CShort(KifuNo(KifuList.Items.Count - 1))
		Else
			KifNo = CShort(KifuList.SelectedIndex)
			KifuList.Items.Insert((KifNo), (Kifutitle))
			' Shifts numbers up one to follow the inserted item. With 5 entries and index 2
			' selected, the count becomes 6, KifuNo(2..4) moves to (3..5), and KifuNo(2) becomes
			' "6". A new entry always gets a fresh record number, so data records are never reused
			' even when list order differs.
			System.Array.Copy(KifuNo, KifNo, KifuNo, KifNo + 1, KifuList.Items.Count - 1 - KifNo)
			KifuNo(KifNo) = CStr(KifuList.Items.Count)
			KifuNum = CShort(KifuNo(KifNo))
		End If
		Command1.Enabled = False
		Command2.Enabled = False
		Command3.Enabled = True
	End Sub
	
	''' <summary>
	''' Replaces the title of the selected entry, or entry 0 if none is selected, but keeps its
	''' record number, so Command3 overwrites that entry's existing data record.
	''' </summary>
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Dim KifNo As Short
		Kifutitle = Hunamef & " " & FigtAf & Pose & FigtBf
		If KifuList.SelectedIndex < 0 Then
			KifNo = 0
		Else
			KifNo = CShort(KifuList.SelectedIndex)
		End If
		KifuNum = CShort(KifuNo(KifNo))
		KifuList.Items.RemoveAt((KifNo))
		KifuList.Items.Insert((KifNo), (Kifutitle))
		Command1.Enabled = False
		Command2.Enabled = False
		Command3.Enabled = True
	End Sub
	
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		
		Dim FileNum As Long
		Dim KD2 As String
		Dim FN3 As String
		Dim KD1, KifuRec2 As String
		Dim i As Short
		FN = My.Application.Info.DirectoryPath
		FN3 = Microsoft.VisualBasic.Right(FN, 1)
		If FN3 <> "\" Then
			FN = FN & "\"
		End If

		KifuRec2 = IgoModule.KifuRec
		k = Len(KifuRec2)
		' Pads the record to exactly 2000 characters: a 1200-character record gets 800 spaces.
		If k < 2001 Then
			For j = 0 To 1999 - k
				KifuRec2 = KifuRec2 & " "
			Next 
			KifuRec = KifuRec2
		End If
		KD1 = Text4.Text
		k = Len(KD1)
		' The comment is cut to 42 characters, so the written string is at most 2042 characters,
		' within the 2090-byte record length opened below.
		If k < 42 Then 
			KifuComment = KD1
		Else 
			KifuComment = Mid(KD1, 1, 42)
		End If
		KD2 = KifuRec & KifuComment
		FileNum = FreeFile
		' Only the data file name gets the directory here; FileName1 already received it in Load.
		FileName2 = FN & FileName2
		FileOpen(FileNum, FileName2, OpenMode.Random,  , , 2090)
		FilePut(FileNum, KD2, KifuNum, True)
		FileClose(FileNum)
		FileNum = FreeFile
		FileOpen(FileNum, FileName1, OpenMode.Output)
		
		' Each line is split by fixed columns: title 1–7, a space at 8, FigtAf 9–16, the
		' two-character Pose at 17–18, and FigtBf 19–26. KifuNo(i) stays paired with line i.
		For i = 0 To KifuList.Items.Count - 1
			Hunamef = Mid(VB6.GetItemString(KifuList, i), 1, 7)
			FigtAf = Mid(VB6.GetItemString(KifuList, i), 9, 8)
			FigtBf = Mid(VB6.GetItemString(KifuList, i), 19, 8)
			WriteLine(FileNum, KifuNo(i), Hunamef, FigtAf, FigtBf)
		Next 
		FileClose(FileNum)
		' Returns to the form that opened this one: Kifunyuryoku normally, Taikyoku during a
		' network game.
		If IsWaiting = False Then
			Kifunyuryoku.Show()
			Me.Close()
		Else
			Taikyoku.Show()
			Me.Close()
		End If
	End Sub
	
	''' <summary>
	''' Leaves without writing anything.
	''' </summary>
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		If IsWaiting = False Then
			Kifunyuryoku.Show()
			Me.Close()
		Else
			Igoclub.Show()
			Me.Close()
		End If
	End Sub
	
	
	Private Sub Touroku_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim KifuNo2 As Integer
		Dim KNo As Short
		Dim FN3 As String
		FN = My.Application.Info.DirectoryPath
		FN3 = Microsoft.VisualBasic.Right(FN, 1)
		If FN3 <> "\" Then
			FN = FN & "\"
		End If

		Select Case KifuCase
			Case 1
				' A network game uses file set 4 and pre-fills the two player fields, swapped
				' according to Kuro.
				If IsWaiting = True Then
					FileName1 = "Kifuidx4"
					FileName2 = "Kifudata4"
					Pose = "対 "
					Me.Label1.Text = "NW対局"
					Me.Text1.Text = "NW対局"
					Me.Text4.Text = " "
					If Kuro = True Then
						Me.Text2.Text = IgoModule.FigtAf
						Me.Text3.Text = IgoModule.FigtBf
					Else
						Me.Text2.Text = IgoModule.FigtBf
						Me.Text3.Text = IgoModule.FigtAf
					End If
				Else
					FileName1 = "Kifuidx1"
					FileName2 = "Kifudata1"
					Pose = "対 "
					Me.Text = "囲碁対局"
				End If
			Case 2
				FileName1 = "Kifuidx2"
				FileName2 = "Kifudata2"
				Pose = "* "
				Me.Text = "定石"
				Label1.Text = "題目"
				Label2.Text = "引用作者"
				Pose = "* "
				Label3.Text = "定石内容"
				Text1.Text = "(例) 星１間トビ + ｴﾝﾀｰ"
				Text2.Text = "(例) 坂田名誉本因坊 + ｴﾝﾀｰ"
				Text3.Text = "(例) 三三入り + ｴﾝﾀｰ"
				Text4.Text = "(例) 互角の分かれ + ｴﾝﾀｰ"
			Case 3
				FileName1 = "Kifuidx3"
				FileName2 = "Kifudata3"
				Pose = "* "
				Me.Text = "詰碁"
				Label1.Text = "題目"
				Label2.Text = "前提"
				Pose = "* "
				Label3.Text = "ヒント"
				Text1.Text = "(例) 第１題 + ｴﾝﾀｰ"
				Text2.Text = "(例) 白先生き + ｴﾝﾀｰ"
				Text3.Text = "(例) 内か外か + ｴﾝﾀｰ"
				Text4.Text = "(例) 死はハネにあり + ｴﾝﾀｰ"
		End Select
		' Each index entry is four written fields: number, title, FigtAf and FigtBf. The title is
		' rebuilt exactly as Command1 builds it, so the column positions hold.
		KifuNo2 = 0
		KNo = FreeFile
		FileName1 = FN & FileName1
		FileOpen(KNo, FileName1, OpenMode.Input)
		Do While EOF(KNo) = False
			Input(KNo, KifuNo(KifuNo2))
			Input(KNo, Hunamef)
			Input(KNo, FigtAf)
			Input(KNo, FigtBf)
			Kifutitle = Hunamef & " " & FigtAf & Pose & FigtBf
            KifuList.Items.Add((Kifutitle))
			KifuNo2 = KifuNo2 + 1
		Loop 
		FileClose(KNo)
		
		' Saving is impossible until an entry is inserted or replaced. Text5 starts with the entry
		' count.
		Command3.Enabled = False
		Text5.Text = CStr(KifuList.Items.Count)
		
	End Sub
	
	
	''' <summary>
	''' Opens Indexpage.htm from the Help subfolder with the shell's Open verb in a normal window.
	''' </summary>
	Public Sub HDisp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HDisp.Click
		Dim lngReturn As Integer
		Dim strPath, strCmd, strFile As String
		strCmd = "Open"
		strFile = "Indexpage.htm"
		strPath = My.Application.Info.DirectoryPath & "\Help"
		lngReturn = ShellExecute(Me.Handle.ToInt32, strCmd, strFile, vbNullChar, strPath, 1)
	End Sub
	
	Private Sub Kifulist_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KifuList.SelectedIndexChanged
		' Shows the 0-based selected index, or -1 when nothing is selected.
		Text5.Text = CStr(KifuList.SelectedIndex)
	End Sub
	
	Public Sub License_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles License.Click
		keyCall()
	End Sub
	
	Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
		' moji is 0 before the first key, so the first key clears the example text. Return or Tab
		' stores the field, moves focus on and resets moji, so the next key clears the box again.
		Static moji As Short
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If moji = 0 Then
			Text1.Text = ""
			moji = 1
		ElseIf KeyAscii = Keys.Return Or KeyAscii = Keys.Tab Then
			Hunamef = Mid(Text1.Text, 1, 7)
			k = Len(Hunamef)
			' A title shorter than 7 characters gets 7 - k spaces, so 4 characters become 7.
			If k < 7 Then
				For j = 0 To 6 - k
					Hunamef = Hunamef & " "
				Next 
			End If
			Text2.Focus()
			moji = 0
		End If
		
		' The key is passed through unchanged unless it is 0. The key that cleared the box is
		' therefore still typed into it.
		eventArgs.KeyChar = Chr(KeyAscii)
		If (KeyAscii = 0) Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	Private Sub Text2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
		Static moji As Short
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If moji = 0 Then
			Text2.Text = ""
			moji = 1
		ElseIf KeyAscii = Keys.Return Or KeyAscii = Keys.Tab Then
			' Kept at 8 characters to fill columns 9–16 of the list line.
			FigtAf = Mid(Text2.Text, 1, 8)
			k = Len(FigtAf)
			If k < 8 Then
				For j = 0 To 7 - k
					FigtAf = FigtAf & " "
				Next 
			End If
			Text3.Focus()
			moji = 0
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If (KeyAscii = 0) Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	Private Sub Text3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
		Static moji As Short
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If moji = 0 Then
			Text3.Text = ""
			moji = 1
		ElseIf KeyAscii = Keys.Return Or KeyAscii = Keys.Tab Then
			' Kept at 8 characters to fill columns 19–26 of the list line.
			FigtBf = Mid(Text3.Text, 1, 8)
			k = Len(FigtBf)
			If k < 8 Then
				For j = 0 To 7 - k
					FigtBf = FigtBf & " "
				Next 
			End If
			Text4.Focus()
			moji = 0
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If (KeyAscii = 0) Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	''' <summary>
	''' Stores nothing; Command3 reads Text4.Text directly as the comment.
	''' </summary>
	Private Sub Text4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
		Static moji As Short
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If moji = 0 Then
			Text4.Text = ""
			moji = 1
		ElseIf KeyAscii = Keys.Return Or KeyAscii = Keys.Tab Then
			Command1.Focus()
			moji = 0
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If (KeyAscii = 0) Then
			eventArgs.Handled = True
		End If
		
	End Sub
End Class
