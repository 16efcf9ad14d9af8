' Replays a stored Go game record on a 19 by 19 grid of picture boxes and lets the user edit the
' position afterwards. Each point is the control-array element Image1(index) with index = row * 19
' + column, and the shared Ists array holds a code for what it shows (0 for the empty board
' graphic, 17 to 22 for stone images), so every handler that changes an image also updates Ists.
' Command1 steps forward through the StoneX/StoneY entries from 1 to Smax and Command2 steps back,
' both moving the shared MoveStep cursor; Load must run first to build the grid and set Smax. When
' the record ends, three modes unlock: alternating placement, placing captured stones and marking
' stones before a territory count, and drag-moving stones. The count runs in TerritoryCalculator
' and comes back through its events.
Option Strict Off
Option Explicit On
Friend Class GameRecordForm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Index of the last record entry. Load derives it from MoveStep, and Command1 stops stepping
	''' once MoveStep passes it.
	''' </summary>
	Dim Smax As Short
	''' <summary>
	''' Point where the current drag began. Image1_MouseDown sets it and Image1_DragDrop empties
	''' that point.
	''' </summary>
	Dim IndexP As Short
	''' <summary>
	''' Index and image kind (4 or 5) of the point showing the latest-move image. Both are needed to
	''' revert it on the next move; kind 0 after a step back, when there is nothing to revert.
	''' </summary>
	Dim preIndex As Short 'CurPos
	Dim preImage As Short 'CurPos
	''' <summary>
	''' High nibble of the clicked point's Ists code: 16 for every stone code from 17 to 22, and 0
	''' for an empty point.
	''' </summary>
	Dim flagb As Byte
	''' <summary>
	''' True while the user must guess the next move by clicking. Command1_Click sets it when
	''' KifuCase is above 1, and it is cleared after the last entry is guessed.
	''' </summary>
	Dim checkS As Boolean
	Dim player As System.Media.SoundPlayer
	
	''' <summary>
	''' Created in Load and dropped on close. Command4 starts a count, and the two event handlers at
	''' the end show its result.
	''' </summary>
	Private WithEvents giCalc As TerritoryCalculator
	
	''' <summary>
	''' Shows a 1-based column and row on Label4, overwriting any end message or score there.
	''' </summary>
	Private Sub IshHyouzi(ByVal Xs As Short, ByVal Ys As Short)
        Label4.Text = "X: " & Xs & "  Y: " & Ys

    End Sub
	''' <summary>
	''' Plays one record entry, then every follow-on entry above 38 that belongs to it. StoneX packs
	''' the column with a range code: 1 to 19 and 20 to 38 are moves of the two kinds, drawn with
	''' the latest-move images Image4 (code 19) or Image5 (code 20); 39 to 76 and 115 to 152 clear a
	''' point; 77 to 95 and 96 to 114 set a plain Image2 or Image3 stone. Only entries below 39
	''' advance MoveCount.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim newXpos As Short
		If KifuCase > 1 Then
			checkS = True
		End If
		
        If MoveStep <= Smax Then
            ' Reduces StoneX to a column from 1 to 19 whatever its range. For 23, (23 - 1) Mod 19
            ' + 1 = 4, and with StoneY 2 the point index is (2 - 1) * 19 + 4 - 1 = 22.
            newXpos = (StoneX(MoveStep) - 1) Mod 19 + 1
            If StoneX(MoveStep) < 39 Then
                MoveCount = MoveCount + 1
                Text1.Text = MoveCount
            End If
            ' The first entry may also be a plain stone in 77 to 95 (or in 96 to 114 in the next
            ' branch). It is routed here so it still becomes the latest-move point, then swapped
            ' to the plain image.
            If StoneX(MoveStep) < 20 Or (MoveStep = 1 And StoneX(MoveStep) < 96) Then
                Image1(((StoneY(MoveStep) - 1) * 19) + newXpos - 1).Image = Image4.Image
                Ists((StoneY(MoveStep) - 1) * 19 + newXpos - 1) = 19
                If StoneX(MoveStep) > 76 Then
                    Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Image = Image2.Image
                    Ists((StoneY(MoveStep) - 1) * 19 + newXpos - 1) = 17
                End If
                Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).SizeMode = PictureBoxSizeMode.StretchImage
                ' Turns the previous latest-move stone of the other kind back into its plain
                ' image, using the index and kind saved on the last step.
                If MoveStep > 1 And preImage = 5 Then
                    Image1(preIndex).Image = Image3.Image
                    Ists(preIndex) = 18
                    Image1(preIndex).SizeMode = PictureBoxSizeMode.StretchImage
                End If
                preImage = 4
                preIndex = (StoneY(MoveStep) - 1) * 19 + newXpos - 1
            ElseIf StoneX(MoveStep) < 39 Or (MoveStep = 1 And StoneX(MoveStep) < 115) Then
                Image1(((StoneY(MoveStep) - 1) * 19) + newXpos - 1).Image = Image5.Image
                Ists((StoneY(MoveStep) - 1) * 19 + newXpos - 1) = 20
                If StoneX(MoveStep) > 95 Then
                    Image1(((StoneY(MoveStep) - 1) * 19) + newXpos - 1).Image = Image3.Image
                    Ists((StoneY(MoveStep) - 1) * 19 + newXpos - 1) = 18
                    Image1(((StoneY(MoveStep) - 1) * 19) + newXpos - 1).Visible = True
                End If
                Image1(((StoneY(MoveStep) - 1) * 19) + newXpos - 1).SizeMode = PictureBoxSizeMode.StretchImage
                Image1(((StoneY(MoveStep) - 1) * 19) + newXpos - 1).Visible = True
                If MoveStep > 1 And preImage = 4 Then
                    Image1(preIndex).Image = Image2.Image
                    Ists(preIndex) = 17
                    Image1(preIndex).SizeMode = PictureBoxSizeMode.StretchImage
                End If
                preImage = 5
                preIndex = ((StoneY(MoveStep) - 1) * 19) + newXpos - 1
            End If
            IshHyouzi(newXpos, StoneY(MoveStep))
            MoveStep = MoveStep + 1
            ' Consumes every entry above 38 that follows the move, so one click shows a move
            ' together with its clearings and plain stones. The loop ends at the next entry below
            ' 39, which is the next move.
            While StoneX(MoveStep) > 38
                newXpos = (StoneX(MoveStep) - 1) Mod 19 + 1
                If (StoneX(MoveStep) > 38 And StoneX(MoveStep) < 77) Or (StoneX(MoveStep) > 114 And StoneX(MoveStep) < 153) Then
                    Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Image = gimage(((StoneY(MoveStep) - 1) * 19) + newXpos - 1)
                    Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).SizeMode = PictureBoxSizeMode.CenterImage
                    Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Visible = True
                    Ists(((StoneY(MoveStep) - 1) * 19) + newXpos - 1) = 0
                    ' Clearings from 39 to 57 add to Text2 and those from 58 to 76 add to Text3;
                    ' Command2 mirrors this split when it walks back.
                    If (StoneX(MoveStep) > 38 And StoneX(MoveStep) < 58) Or (StoneX(MoveStep) > 114 And StoneX(MoveStep) < 154) Then
                        Text2.Text = CStr(Val(Text2.Text) + 1)
                    Else
                        Text3.Text = CStr(Val(Text3.Text) + 1)
                    End If
                Else
                    If StoneX(MoveStep) > 76 And StoneX(MoveStep) < 96 Then
                        Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Image = Image2.Image
                        Ists(((StoneY(MoveStep) - 1) * 19) + newXpos - 1) = 17
                        Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).SizeMode = PictureBoxSizeMode.StretchImage

                        Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Visible = True

                    Else
                        Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Image = Image3.Image
                        Ists(((StoneY(MoveStep) - 1) * 19) + newXpos - 1) = 18
                        Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).SizeMode = PictureBoxSizeMode.StretchImage
                        Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Visible = True
                    End If
                    ' Leaves the loop early once MoveStep is past Smax, skipping the increment
                    ' below.
                    If MoveStep > Smax Then Exit Sub
                End If
                MoveStep = MoveStep + 1
            End While
        Else
            ' Past the last entry, shows the number of moves played with the record's comment.
            ' MoveCount starts at 1, hence the minus one. It then unlocks the editing modes and
            ' selects Option1.
            Label4.Text = MoveCount - 1 & "手 終了             " & KifuComment
            Beep()
            Option1.Enabled = True
            Option2.Enabled = True
            Option3.Enabled = True
            Option1.Checked = True
        End If

	End Sub

	''' <summary>
	''' Steps back one move. It takes back the move's follow-on clearings, removes the move's stone
	''' and leaves the cursor on that move's entry, so Command1 replays it.
	''' </summary>
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		
		Dim newXpos As Short
		
		' Standing one past the last entry means the end message is showing, so it is cleared
		' before stepping back.
		If MoveStep = Smax + 1 Then
			Label4.Text = ""
		End If
		If MoveStep > 1 Then
			MoveStep = MoveStep - 1
			' A clearing entry belongs to the move before it. Each one is walked back over and its
			' stone restored: above 57 Image3 and Text3, the others Image2 and Text2, which mirrors
			' the forward counts. The move itself is taken off after them.
			If StoneX(MoveStep) > 38 And StoneX(MoveStep) < 77 Then
				While StoneX(MoveStep) > 38
					newXpos = (StoneX(MoveStep) - 1) Mod 19 + 1
					If StoneX(MoveStep) > 57 Then
						Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Image = Image3.Image
						Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).SizeMode = PictureBoxSizeMode.StretchImage
						Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Height = 18
						
						Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Width = 17
						
						Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Visible = True
						
						Ists((StoneY(MoveStep) - 1) * 19 + newXpos - 1) = 18
						Text3.Text = CStr(Val(Text3.Text) - 1)
					Else
						Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Image = Image2.Image
						Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).SizeMode = PictureBoxSizeMode.StretchImage
						Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Height = 18
						Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Visible = True
						
						Ists((StoneY(MoveStep) - 1) * 19 + newXpos - 1) = 17
						Text2.Text = CStr(Val(Text2.Text) - 1)
					End If
					MoveStep = MoveStep - 1
				End While
			End If
			' MoveStep now points at the move entry itself.
			newXpos = (StoneX(MoveStep) - 1) Mod 19 + 1
			If StoneX(MoveStep) < 39 Then
				MoveCount = MoveCount - 1
			End If
			Text1.Text = MoveCount
			
			' Restores the empty board graphic for this point, resizes the box to the 16 by 17
			' grid cell and sets Ists to 0.
			Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Image = gimage(((StoneY(MoveStep) - 1) * 19) + newXpos - 1)
			Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).SizeMode = PictureBoxSizeMode.CenterImage
			Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Height = 17
			Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Width = 16
			Image1((StoneY(MoveStep) - 1) * 19 + newXpos - 1).Visible = True
			Ists((StoneY(MoveStep) - 1) * 19 + newXpos - 1) = 0
			' The move after this one no longer turns a latest-move image back.
			preImage = 0
			' Repaints the grid lines and coordinate labels. OnPaint does not read its argument,
			' so Nothing is accepted.
			OnPaint(Nothing)
		End If
		
		' Shows the coordinates of the entry just before the cursor; the column formula works for
		' any StoneX range.
		IshHyouzi((StoneX(MoveStep - 1) - 1) Mod 19 + 1, StoneY(MoveStep - 1))
		
	End Sub
	
	''' <summary>
	''' Leaves the viewer. It resets the shared cursor so the next record starts at its first entry,
	''' drops the calculator and returns to the Igoclub form.
	''' </summary>
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		
		MoveStep = 1
		giCalc = Nothing
		Igoclub.Show()
		Close()
	End Sub

	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		' The result comes back through giCalc_calcReady or giCalc_dameExist, not as a return
		' value.
		giCalc.Calc(Me)
	End Sub


	Private Sub GameRecordForm_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

	End Sub

	''' <summary>
	''' Builds the board and starts the replay. Only Image1(0) exists before this runs; the other
	''' 360 points are created with Image1.Load and laid out 17 pixels apart across and 18 down. The
	''' point at row r, column c therefore gets index r * 19 + c, the layout every handler relies
	''' on.
	''' </summary>
	Private Sub GameRecordForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim I As Short
		
		Dim r, c As Short
		
		Dim dx As Single
		Dim dy As Single
		
		' Marks all 361 points empty before any stone is drawn.
		For I = 0 To 360
			Ists(I) = 0
		Next I
		OnPaint(Nothing)
		
		preIndex = 0 'CurPos
		dx = 17
		dy = 18
		'****************
		Image1(0).Left = 1
		Image1(0).Top = 1
		Image1(0).Height = 17
		Image1(0).Width = 16
		Image1(0).AllowDrop = True
		For r = 0 To 18
			For c = 0 To 18
				If r = 0 And c = 0 Then
					I = 0
					Image1(0).Image = Image11.Image
					Image1(0).SizeMode = PictureBoxSizeMode.CenterImage
					Image1(0).Visible = True
					
				Else
					Image1.Load(r * 19 + c)
					Image1(r * 19 + c).Left = 1 + dx * c
					Image1(r * 19 + c).Top = 1 + dy * r
					
					Image1(r * 19 + c).Height = 17
					
					Image1(r * 19 + c).Width = 16
					
					Image1(r * 19 + c).Image = gimage(r * 19 + c)
					
					Image1(r * 19 + c).SizeMode = PictureBoxSizeMode.CenterImage
					Image1(r * 19 + c).Visible = True
					Image1(r * 19 + c).AllowDrop = True
				End If
			Next c
		Next r
		
		
		
		
		Text1.Text = CStr(1)
		
		'***** New Code (1998/9/15) ***********
		Smax = MoveStep - 1
		' MoveStep arrives one past the last loaded entry, which is why Smax takes MoveStep - 1.
		' The cursor is then reset so Command1 starts at entry 1.
		MoveStep = 1
		MoveCount = 1
		Text2.Text = CStr(0)
        Text3.Text = CStr(0)
        Label2.Text = Hunamef
		Label3.Text = FigtAf
		Label11.Text = FigtBf
		checkS = False
		' The editing modes stay locked until Command1 reaches the end of the record.
		Option1.Enabled = False
		Option2.Enabled = False
		Option3.Enabled = False
        giCalc = New TerritoryCalculator
	End Sub
	
	''' <summary>
	''' Picks the empty-point graphic from the point's place on the board: four corners, four edges,
	''' star points and plain interior. Star points are where column and row both leave 3 after Mod
	''' 6, so 3, 9 and 15 each way. Index 60 gives xx = 3, yy = 3 and Image20, while index 19 gives
	''' xx = 0, yy = 1 and the left-edge Image12.
	''' </summary>
	Private Function gimage(ByVal index As Short) As System.Drawing.Image
		Dim xx As Short
		Dim yy As Short
		xx = index Mod 19
		yy = index \ 19
		If xx = 0 And yy = 0 Then
			gimage = Image11.Image
		ElseIf xx = 0 And yy < 18 Then 
			gimage = Image12.Image
		ElseIf xx = 0 And yy = 18 Then 
			gimage = Image13.Image
		ElseIf xx < 18 And yy = 0 Then 
			gimage = Image14.Image
		ElseIf xx < 18 And yy = 18 Then 
			gimage = Image15.Image
		ElseIf xx = 18 And yy = 0 Then 
			gimage = Image16.Image
		ElseIf xx = 18 And yy < 18 Then 
			gimage = Image17.Image
		ElseIf xx = 18 And yy = 18 Then 
			gimage = Image18.Image
		ElseIf (xx Mod 6 = 3) And (yy Mod 6 = 3) Then 
			gimage = Image20.Image
		Else
			gimage = Image19.Image
		End If
	End Function
	
	
	
	''' <summary>
	''' Draws the board on demand and ignores e. It fills Panel1 yellow and rules 19 lines each way
	''' at the 17 by 18 pitch of the point boxes, then writes 1 to 19 along the form's top and left
	''' edges. Two-digit numbers start further left, 4 pixels on top and 5 on the side, so they stay
	''' under their line.
	''' </summary>
	Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
		Dim newFont As System.Drawing.Font
		Dim mySolidBrush, mySolidBrush2 As System.Drawing.SolidBrush
		
		Dim j, I As Short
		
		
		Dim myGraphics As System.Drawing.Graphics = Panel1.CreateGraphics()
		
		mySolidBrush = New System.Drawing.SolidBrush(System.Drawing.Color.Yellow)
        myGraphics.FillRectangle(mySolidBrush, 0, 0, 321, 341)
        Dim pen3 As New Pen(System.Drawing.Color.Black)

		Dim dx As Single
		Dim dy As Single
		
		dx = 17
		dy = 18
        For j = 0 To 18
            ' Lines run through the box centres. Row j lies at dy / 2 + dy * j + 1, so row 0 is at
            ' 10 and row 18 at 334.
            myGraphics.DrawLine(pen3, dx / 2 + 1, dy / 2 + dy * j + 1, 321 - dx / 2 + 1, dy / 2 + dy * j + 1)
        Next j
        For I = 0 To 18
            myGraphics.DrawLine(pen3, dx / 2 + dx * I + 1, dy / 2 + 3, dx / 2 + dx * I + 1, 345 - dy / 2 + 3)
        Next

		mySolidBrush.Dispose()
        pen3.Dispose()
		myGraphics.Dispose()
		

        Dim myGraphics2 As System.Drawing.Graphics = Me.CreateGraphics()

        ' Set the string format attributes.
        newFont = New System.Drawing.Font("Arial", 9)
        ' Draw string to screen.

        mySolidBrush2 = New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        For I = 1 To 19
            If I < 10 Then
                myGraphics2.DrawString(CStr(I), newFont, mySolidBrush2, 18 + dx / 2 + (dx) * (I - 1), 8)
            Else
                myGraphics2.DrawString(CStr(I), newFont, mySolidBrush2, 14 + dx / 2 + (dx) * (I - 1), 8)
            End If
        Next I
        For j = 1 To 19
            If j < 10 Then
                myGraphics2.DrawString(CStr(j), newFont, mySolidBrush2, 9, 18 + dy / 2 + dy * (j - 1))
            Else
                myGraphics2.DrawString(CStr(j), newFont, mySolidBrush2, 4, 18 + dy / 2 + dy * (j - 1))
            End If
        Next
        newFont.Dispose()
        mySolidBrush2.Dispose()
        myGraphics2.Dispose()

    
	End Sub
	
	
	Private Sub Help_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Help.Click
        Dim openstr As String = "Open"
        Dim targetstr As String = "Indexpage.htm"
        Dim helpstr As String = My.Application.Info.DirectoryPath & "\Help"
        ' Opens Indexpage.htm with the shell's default program, using the Help folder beside the
        ' executable as the working directory.
        Dim result As Integer = ShellExecute(Me.Handle.ToInt32, openstr, targetstr, vbNullChar, helpstr, 1)


    End Sub
	
	''' <summary>
	''' Handles a click on a point in this order: placing an alternating stone in Option1 mode,
	''' placing a stone from a selected capture pile in Option2 mode, marking an existing stone in
	''' Option2 mode, and checking a guess while checkS is set.
	''' </summary>
	Private Sub Image1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image1.Click
		Dim Index As Short = Image1.GetIndex(eventSender)
		Dim newXpos, newYpos As Short
		Dim Ishifl As Boolean

		Ishifl = False
        If Ists(Index) = 0 Then
            If Option1.Checked Then
                ' Colour alternates with MoveCount parity. Odd counts give Image2, unless the
                ' record's first entry is a plain stone above 76, in which case even counts do.
                If (MoveCount Mod 2 = 1 And StoneX(1) < 77) Or (MoveCount Mod 2 = 0 And StoneX(1) > 76) Then
                    Image1(Index).Image = Image2.Image
                    Ists(Index) = 17
                    Image1(Index).SizeMode = PictureBoxSizeMode.StretchImage
                    Image1(Index).Visible = True
                    MoveCount = MoveCount + 1
                Else
                    Image1(Index).Image = Image3.Image
                    Ists(Index) = 18
                    Image1(Index).SizeMode = PictureBoxSizeMode.StretchImage
                    Image1(Index).Visible = True
                    MoveCount = MoveCount + 1
                End If
            End If

            If Option2.Checked Then
                ' A Fixed3D border is how Label6_Click or Label7_Click marks the pile in use.
                ' Placing a stone takes one off that pile's count.
                If Label6.BorderStyle = BorderStyle.Fixed3D Then
                    Image1(Index).Image = Image2.Image
                    Ists(Index) = 17
                    Image1(Index).SizeMode = PictureBoxSizeMode.StretchImage
                    Image1(Index).Visible = True
                    Text2.Text = CStr(Val(Text2.Text) - 1)
                    Ishifl = True
                ElseIf Label7.BorderStyle = BorderStyle.Fixed3D Then
                    Image1(Index).Image = Image3.Image
                    Ists(Index) = 18
                    Image1(Index).SizeMode = PictureBoxSizeMode.StretchImage
                    Image1(Index).Visible = True
                    Text3.Text = CStr(Val(Text3.Text) - 1)
                    Ishifl = True
                End If

                ' Deselects a pile whose count has reached zero, so it cannot be drawn from again.
                If Val(Text2.Text) = 0 Then
                    Label6.BorderStyle = BorderStyle.None
                End If

                If Val(Text3.Text) = 0 Then
                    Label7.BorderStyle = BorderStyle.None
                End If
            End If
        End If
        ' Every stone code from 17 to 22 masks to 16, so the marking below applies only to points
        ' holding a stone.
        flagb = Ists(Index) And &HF0

        ' Ishifl keeps a stone placed in this same click from also being marked. Plain and
        ' latest-move stones become the marked images Image6 (21) or Image7 (22); a stone that is
        ' already marked is left unchanged.
        If Option2.Checked And Not Ishifl Then
            Select Case (flagb)
                Case 16
                    Select Case Ists(Index)
                        Case 17, 19
                            Image1(Index).Image = Image6.Image
                            Ists(Index) = 21
                            Image1(Index).SizeMode = PictureBoxSizeMode.StretchImage
                            Image1(Index).Visible = True

                        Case 18, 20
                            Image1(Index).Image = Image7.Image
                            Ists(Index) = 22
                            Image1(Index).SizeMode = PictureBoxSizeMode.StretchImage
                            Image1(Index).Visible = True
                    End Select
            End Select
        End If

        If checkS Then
            newXpos = Index Mod 19 + 1
            newYpos = Index \ 19 + 1


            ' The guess matches if the column equals the next entry's StoneX for one kind, or
            ' StoneX - 19 for the other. Clicking index 22 gives column 4, row 2, which matches
            ' StoneX 4 or 23 with StoneY 2.
            If (newXpos = StoneX(MoveStep) Or newXpos + 19 = StoneX(MoveStep)) And newYpos = StoneY(MoveStep) Then
                Command1_Click(Command1, New System.EventArgs())
                ' After the last move, the extra Command1 call shows the end message and unlocks
                ' the modes.
                If MoveStep > Smax Then
                    Command1_Click(Command1, New System.EventArgs())
                    MsgBox("正解です!!")
                    ' Cleared after that call, because Command1_Click sets checkS again whenever
                    ' KifuCase is above 1.
                    checkS = False
                End If
            Else
                MsgBox("間違いです!!")
            End If
        End If

	End Sub
	
	''' <summary>
	''' Empties the point in any mode, restoring its board graphic and setting Ists to 0.
	''' </summary>
	Private Sub Image1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image1.DoubleClick
		Dim Index As Short = Image1.GetIndex(eventSender)
	 
		Image1(Index).Image = gimage(Index)
		Ists(Index) = 0
		Image1(Index).SizeMode = PictureBoxSizeMode.CenterImage
		Image1(Index).Visible = True
		
	End Sub
	
	
	''' <summary>
	''' Finishes a move started in Image1_MouseDown. Only in Option3 mode and only onto a different,
	''' empty point, the bitmap and Ists code go to the target and the source is emptied, so the
	''' stone's code travels with its image.
	''' </summary>
	Private Sub Image1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Image1.DragDrop
		Dim Index As Short = Image1.GetIndex(sender)
		
		
		If Option3.Checked Then
			If Not Index = IndexP And Ists(Index) = 0 Then
				Image1(Index).Image = e.Data.GetData(DataFormats.Bitmap)
				Ists(Index) = Ists(IndexP)
				Image1(Index).SizeMode = PictureBoxSizeMode.StretchImage
				Image1(IndexP).Image = gimage(IndexP)
				Ists(IndexP) = 0
				Image1(IndexP).SizeMode = PictureBoxSizeMode.CenterImage
				Image1(Index).Visible = True
			Else
				e.Effect = DragDropEffects.None
				
			End If
			
		End If
	End Sub
	
	''' <summary>
	''' Accepts only bitmap data, which is what Image1_MouseDown puts into the drag.
	''' </summary>
	Private Sub Image1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Image1.DragEnter
		
		If e.Data.GetDataPresent(DataFormats.Bitmap) Then
			e.Effect = DragDropEffects.Move
		Else
			e.Effect = DragDropEffects.None
		End If
		
	End Sub
	
	''' <summary>
	''' In Option3 mode, remembers the source point and starts dragging its image. DoDragDrop does
	''' not return until the drop ends, so IndexP still names the source in Image1_DragDrop.
	''' </summary>
	Private Sub Image1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image1.MouseDown
		Dim Index As Short = Image1.GetIndex(eventSender)
		
		If Option3.Checked Then
			IndexP = Index
			Image1(Index).DoDragDrop(New DataObject(DataFormats.Bitmap, Image1(Index).Image), DragDropEffects.Move)
		End If
	End Sub
	
	''' <summary>
	''' Selects the Text2 pile for placement, only in Option2 mode and only while it still holds
	''' stones.
	''' </summary>
	Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
		
		If Option2.Checked And Val(Text2.Text) > 0 Then
			Label6.BorderStyle = BorderStyle.Fixed3D
		End If
	End Sub
	
	Private Sub Label7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label7.Click
		
		If Option2.Checked And Val(Text3.Text) > 0 Then
			Label7.BorderStyle = BorderStyle.Fixed3D
		End If
	End Sub
	
	''' <summary>
	''' Command4 is enabled only while Option2 is chosen; the other two modes turn it off.
	''' </summary>
	Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
		
		If eventSender.Checked Then
			Command4.Enabled = False
		End If
	End Sub
	
	Private Sub Option1_DblClick()
		Option1.Checked = False
	End Sub
	
	Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
		
		If eventSender.Checked Then
			Command4.Enabled = True
		End If
	End Sub
	
	Private Sub Option2_DblClick()
		Option2.Checked = False
	End Sub
	
	Private Sub Option3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option3.CheckedChanged
		
		If eventSender.Checked Then
			Command4.Enabled = False
		End If
	End Sub


    ''' <summary>
    ''' Turns the calculator's count into a winner and margin on Label4, adjusting the count by the
    ''' two capture piles. With win 0, count 10, Text3 2 and Text2 5, Awin = 10 + 2 - 5 = 7 and
    ''' black wins by 7. A result of 0 is shown as a white win in either branch.
    ''' </summary>
    Private Sub giCalc_calcReady(ByRef win As Short, ByRef count As Short) Handles giCalc.calcReady
        Dim Awin, Bwin As Short

        If win = 0 Then
            Awin = count + CShort(Text3.Text) - CShort(Text2.Text)
            If Awin > 0 Then
                Label4.Text = "黒　" & Awin & "目勝ち"
            Else
                Label4.Text = "白　" & -Awin & "目勝ち"
            End If
        Else
            Bwin = count + CShort(Text2.Text) - CShort(Text3.Text)
            If Bwin >= 0 Then
                Label4.Text = "白　" & Bwin & "目勝ち"
            Else
                Label4.Text = "黒　" & -Bwin & "目勝ち"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reports an unfinished count. Flags 0 and 1 show the same message with the 1-based column and
    ''' row of ind, flag 2 shows a message without a place, and any other flag shows nothing.
    ''' </summary>
    Private Sub giCalc_dameExist(ByRef ind As Short, ByRef flag As Short) Handles giCalc.dameExist
        Dim failXpos, failYpos As Short

        failXpos = ind Mod 19
        failYpos = ind \ 19
        If flag = 0 Then
            MsgBox("ダメが残っています　" & failXpos + 1 & "-" & failYpos + 1 & "　付近")
        ElseIf flag = 1 Then
            MsgBox("ダメが残っています　" & failXpos + 1 & "-" & failYpos + 1 & "　付近")
        ElseIf flag = 2 Then
            MsgBox("ダメ詰が正しくありません")
        End If

    End Sub


    Private Sub GameRecordForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Drops the calculator reference, as Command3 also does.
        giCalc = Nothing
    End Sub
End Class
