' Lets the user pick a stored game record (game, joseki or problem, chosen by KifuCase) from a
' list and opens it in GameRecordForm. FileDisplay reads an index file into KifuList and fills
' KifuNo so that each list position maps to a record number. Command1 uses that number to read one
' fixed-length record from the paired data file. It decodes the moves into the shared
' StoneX/StoneY/MoveStep and sets KifuComment before showing the record form.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class Kifusentaku
	Inherits System.Windows.Forms.Form
	
	Dim FileName1 As String
	Dim FileName2 As String
	
	Dim FN As String
	Dim Pose As String
	
	Dim kifuhyo As GameRecordForm
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		' WKifu is padded to 2090 spaces because its length sets the random-file record length
		' used by FileOpen and FileGet.
		Dim FileNum As Short
		Dim h As Short
		
		Dim WKifu As String
		Dim NumA As String
		Dim NumB As String
		WKifu = " "
		NumA = ""
		NumB = ""
		
		For h = 0 To 2088
			WKifu = WKifu & " "
		Next h
		
		FN = My.Application.Info.DirectoryPath
		If Strings.Right(FN, 1) <> "\" Then FN = FN & "\"
		
		
		If KifuList.SelectedIndex < 0 Then
			MsgBox("棋譜ﾘｽﾄの選択を行って下さい。", MsgBoxStyle.OkOnly, "ﾘｽﾄ選択ｴﾗｰ")
			Exit Sub
		End If
		
		h = KifuList.SelectedIndex
		
		' Fixed columns match the layout FileDisplay builds: 7-char name, space, 8-char first
		' player (9–16), 2-char Pose, second player from 19.
		Hunamef = Mid(VB6.GetItemString(KifuList, h), 1, 7)
		FigtAf = Mid(VB6.GetItemString(KifuList, h), 9, 8)
		FigtBf = Mid(VB6.GetItemString(KifuList, h), 19, 8)
		
		FileNum = FreeFile
		FileOpen(FileNum, FN & FileName2, OpenMode.Random, , , Len(WKifu))
		FileGet(FileNum, WKifu, CInt(KifuNo(h)), True)
		FileClose(FileNum)
		
		' Leading spaces are stripped, so the move offsets and the comment offset of 2000 count
		' from the first non-blank character.
		Do While Mid(WKifu, 1, 1) = " "
			WKifu = Mid(WKifu, 2)
		Loop 
		MoveStep = 1
		' Each move is four hex digits, X then Y, and parsing stops after an X of "FF". For
		' "0304FF00": step 1 gives X=3, Y=4, step 2 reads FF and the loop exits with MoveStep=3.
		Do While NumA <> "FF"
			NumA = Mid(WKifu, (MoveStep - 1) * 4 + 1, 2)
			StoneX(MoveStep) = CShort("&H" & NumA)
			NumB = Mid(WKifu, (MoveStep - 1) * 4 + 3, 2)
			StoneY(MoveStep) = CShort("&H" & NumB)
			MoveStep = MoveStep + 1
		Loop 
		' MoveStep ends at the terminator slot (2 in the example), which is then zeroed.
		MoveStep = MoveStep - 1
		StoneX(MoveStep) = 0
		StoneY(MoveStep) = 0
		
		KifuComment = Mid(WKifu, 2000)
		
		kifuhyo = New GameRecordForm()
		kifuhyo.Show()
		Me.Close()
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Kifunyuryoku.Show()
		Me.Close()
	End Sub
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		Igoclub.Show()
		Me.Close()
	End Sub
	
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		' IsWaiting is a shared flag that is set before EntryFm is shown.
		IsWaiting = True
		EntryFm.Show()
		Me.Close()
	End Sub
	
	Private Sub Kifusentaku_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		IsWaiting = False
		Option1.Checked = True
		
		' Each case pairs an index file with its data file. Pose is two characters in every case,
		' which keeps the column offsets in Command1 valid.
		Select Case KifuCase
			Case 1
				If IsWaiting = True Then
					FileName1 = "Kifuidx4"
					FileName2 = "Kifudata4"
					Pose = "対 "
					Me.Text = "NW対局"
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
				Command4.Enabled = False
				Me.Text = "定石"
			Case 3
				FileName1 = "Kifuidx3"
				FileName2 = "Kifudata3"
				Pose = "* "
				Command4.Enabled = False
				Me.Text = "詰碁"
		End Select
		
		KifuList.Items.Clear()
		
		If KifuCase <> 1 Then
			Option1.Enabled = False
			Option2.Enabled = False
		End If
		
		
		FileDisplay(FileName1)
		
		FN = My.Application.Info.DirectoryPath
		If Strings.Right(FN, 1) <> "\" Then FN = FN & "\"
		
	End Sub
	
	Public Sub HDisp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HDisp.Click
		Dim SHK As Integer
		Dim lpOperation As String
		Dim lpFile As String
		Dim lpDirectory As String
		Dim nShowCmd As Integer
		lpOperation = "Open"
		lpFile = "Indexpage.htm"
		lpDirectory = My.Application.Info.DirectoryPath & "\Help"
		nShowCmd = 1
		' Opens the help page from the Help folder under the application directory, and shows its
		' window normally (show command 1).
		SHK = ShellExecute(Handle.ToInt32, lpOperation, lpFile, vbNullChar, lpDirectory, nShowCmd)
	End Sub
	
	Public Sub License_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles License.Click
		keyCall()
	End Sub
	
	Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
		If eventSender.Checked Then
			IsWaiting = False
			KifuList.Items.Clear()
			FileName1 = "Kifuidx1"
			FileName2 = "Kifudata1"
			Pose = "対 "
			FileDisplay(FileName1)
		End If
	End Sub
	
	Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
		If eventSender.Checked Then
			IsWaiting = True
			KifuList.Items.Clear()
			FileName1 = "Kifuidx4"
			FileName2 = "Kifudata4"
			Pose = "対 "
			Me.Text = "NW対局"
			FileDisplay(FileName1)
		End If
	End Sub
	
	''' <summary>
	''' FileName1 is replaced here with the full path.
	''' </summary>
	Private Sub FileDisplay(ByRef FilenameA As String)
		Dim NumA As Integer
		Dim Wstring As String
		Dim h As Short
		
		FN = My.Application.Info.DirectoryPath
		If Strings.Right(FN, 1) <> "\" Then FN = FN & "\"
		
		h = 0
		NumA = FreeFile
		FileName1 = FN & FilenameA
		Try
			FileOpen(NumA, FileName1, OpenMode.Input)
			
			Do While Not EOF(NumA)
				' h starts at 0 for each load, so KifuNo(h) lines up with the list index.
				Input(NumA, KifuNo(h))
				Input(NumA, Hunamef)
				Input(NumA, FigtAf)
				Input(NumA, FigtBf)
				Wstring = Hunamef & Chr(32) & FigtAf & Pose & FigtBf
				KifuList.Items.Add(Wstring)
				h = h + 1
			Loop 
			
			FileClose(NumA)
		Catch ex As Exception
			FileClose(NumA)
		End Try
	End Sub
End Class
