<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntryFm
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdYoyaku As System.Windows.Forms.Button
	Public WithEvents cmdModori As System.Windows.Forms.Button
	Public WithEvents FightPerson As System.Windows.Forms.Button
	Public WithEvents Entry As System.Windows.Forms.Button
	Public WithEvents cmdDisconnect As System.Windows.Forms.Button
	Public WithEvents cmdStart As System.Windows.Forms.Button
	Public WithEvents cmdSendAccept As System.Windows.Forms.Button
	Public WithEvents cmdTxtSend As System.Windows.Forms.Button
	Public WithEvents cmdConnect As System.Windows.Forms.Button
	Public WithEvents txtMyname As System.Windows.Forms.TextBox
	Public WithEvents txtYrname As System.Windows.Forms.TextBox
	Public WithEvents Dcl_Talent As System.Windows.Forms.ComboBox
	Public WithEvents txtYrrank As System.Windows.Forms.TextBox
	Public WithEvents lstLog As System.Windows.Forms.ListBox
	Public WithEvents Dcl_Handy As System.Windows.Forms.ComboBox
	Public WithEvents Option5 As System.Windows.Forms.RadioButton
	Public WithEvents Option6 As System.Windows.Forms.RadioButton
	Public WithEvents Option7 As System.Windows.Forms.RadioButton
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents txtComment As System.Windows.Forms.ComboBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents Option2 As System.Windows.Forms.RadioButton
	Public WithEvents lstComp As System.Windows.Forms.ListBox
	Public WithEvents Option3 As System.Windows.Forms.RadioButton
	Public WithEvents txtSvrName As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents polTimer As System.Windows.Forms.Timer
    Public WithEvents Help As System.Windows.Forms.Label
    Public WithEvents HDisp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents License As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Helpm As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmdYoyaku = New System.Windows.Forms.Button
        Me.cmdModori = New System.Windows.Forms.Button
        Me.FightPerson = New System.Windows.Forms.Button
        Me.Entry = New System.Windows.Forms.Button
        Me.cmdDisconnect = New System.Windows.Forms.Button
        Me.cmdStart = New System.Windows.Forms.Button
        Me.cmdSendAccept = New System.Windows.Forms.Button
        Me.cmdTxtSend = New System.Windows.Forms.Button
        Me.cmdConnect = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.txtMyname = New System.Windows.Forms.TextBox
        Me.txtYrname = New System.Windows.Forms.TextBox
        Me.Dcl_Talent = New System.Windows.Forms.ComboBox
        Me.txtYrrank = New System.Windows.Forms.TextBox
        Me.lstLog = New System.Windows.Forms.ListBox
        Me.Dcl_Handy = New System.Windows.Forms.ComboBox
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.Option5 = New System.Windows.Forms.RadioButton
        Me.Option6 = New System.Windows.Forms.RadioButton
        Me.Option7 = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtComment = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Option1 = New System.Windows.Forms.RadioButton
        Me.Option2 = New System.Windows.Forms.RadioButton
        Me.lstComp = New System.Windows.Forms.ListBox
        Me.Option3 = New System.Windows.Forms.RadioButton
        Me.txtSvrName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.polTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Help = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.Helpm = New System.Windows.Forms.ToolStripMenuItem
        Me.HDisp = New System.Windows.Forms.ToolStripMenuItem
        Me.License = New System.Windows.Forms.ToolStripMenuItem
        Me.SbrMessage = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.SbrMessage.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdYoyaku
        '
        Me.cmdYoyaku.BackColor = System.Drawing.SystemColors.Control
        Me.cmdYoyaku.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdYoyaku.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdYoyaku.Location = New System.Drawing.Point(432, 128)
        Me.cmdYoyaku.Name = "cmdYoyaku"
        Me.cmdYoyaku.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdYoyaku.Size = New System.Drawing.Size(65, 25)
        Me.cmdYoyaku.TabIndex = 38
        Me.cmdYoyaku.Text = "予約紹介"
        Me.cmdYoyaku.UseVisualStyleBackColor = False
        '
        'cmdModori
        '
        Me.cmdModori.BackColor = System.Drawing.SystemColors.Control
        Me.cmdModori.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdModori.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdModori.Location = New System.Drawing.Point(432, 360)
        Me.cmdModori.Name = "cmdModori"
        Me.cmdModori.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdModori.Size = New System.Drawing.Size(57, 25)
        Me.cmdModori.TabIndex = 36
        Me.cmdModori.Text = "戻り"
        Me.cmdModori.UseVisualStyleBackColor = False
        '
        'FightPerson
        '
        Me.FightPerson.BackColor = System.Drawing.SystemColors.Control
        Me.FightPerson.Cursor = System.Windows.Forms.Cursors.Default
        Me.FightPerson.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FightPerson.Location = New System.Drawing.Point(432, 72)
        Me.FightPerson.Name = "FightPerson"
        Me.FightPerson.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FightPerson.Size = New System.Drawing.Size(65, 25)
        Me.FightPerson.TabIndex = 35
        Me.FightPerson.Text = "対局希望"
        Me.FightPerson.UseVisualStyleBackColor = False
        '
        'Entry
        '
        Me.Entry.BackColor = System.Drawing.SystemColors.Control
        Me.Entry.Cursor = System.Windows.Forms.Cursors.Default
        Me.Entry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Entry.Location = New System.Drawing.Point(432, 40)
        Me.Entry.Name = "Entry"
        Me.Entry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Entry.Size = New System.Drawing.Size(65, 25)
        Me.Entry.TabIndex = 34
        Me.Entry.Text = "ｴﾝﾄﾘｰ"
        Me.Entry.UseVisualStyleBackColor = False
        '
        'cmdDisconnect
        '
        Me.cmdDisconnect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDisconnect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDisconnect.Enabled = False
        Me.cmdDisconnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDisconnect.Location = New System.Drawing.Point(344, 360)
        Me.cmdDisconnect.Name = "cmdDisconnect"
        Me.cmdDisconnect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDisconnect.Size = New System.Drawing.Size(65, 25)
        Me.cmdDisconnect.TabIndex = 33
        Me.cmdDisconnect.Text = "切 断"
        Me.cmdDisconnect.UseVisualStyleBackColor = False
        '
        'cmdStart
        '
        Me.cmdStart.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStart.Location = New System.Drawing.Point(264, 360)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStart.Size = New System.Drawing.Size(65, 25)
        Me.cmdStart.TabIndex = 32
        Me.cmdStart.Text = "対局開始"
        Me.cmdStart.UseVisualStyleBackColor = False
        '
        'cmdSendAccept
        '
        Me.cmdSendAccept.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSendAccept.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSendAccept.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSendAccept.Location = New System.Drawing.Point(184, 360)
        Me.cmdSendAccept.Name = "cmdSendAccept"
        Me.cmdSendAccept.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSendAccept.Size = New System.Drawing.Size(65, 25)
        Me.cmdSendAccept.TabIndex = 31
        Me.cmdSendAccept.Text = "了    解"
        Me.cmdSendAccept.UseVisualStyleBackColor = False
        '
        'cmdTxtSend
        '
        Me.cmdTxtSend.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTxtSend.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTxtSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTxtSend.Location = New System.Drawing.Point(104, 360)
        Me.cmdTxtSend.Name = "cmdTxtSend"
        Me.cmdTxtSend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTxtSend.Size = New System.Drawing.Size(65, 25)
        Me.cmdTxtSend.TabIndex = 30
        Me.cmdTxtSend.Text = "Msg送信"
        Me.cmdTxtSend.UseVisualStyleBackColor = False
        '
        'cmdConnect
        '
        Me.cmdConnect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConnect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConnect.Location = New System.Drawing.Point(16, 360)
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConnect.Size = New System.Drawing.Size(73, 25)
        Me.cmdConnect.TabIndex = 29
        Me.cmdConnect.Text = "接    続"
        Me.cmdConnect.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txtMyname)
        Me.Frame2.Controls.Add(Me.txtYrname)
        Me.Frame2.Controls.Add(Me.Dcl_Talent)
        Me.Frame2.Controls.Add(Me.txtYrrank)
        Me.Frame2.Controls.Add(Me.lstLog)
        Me.Frame2.Controls.Add(Me.Dcl_Handy)
        Me.Frame2.Controls.Add(Me.Frame4)
        Me.Frame2.Controls.Add(Me.txtComment)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(16, 120)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(409, 233)
        Me.Frame2.TabIndex = 7
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "対局条件"
        '
        'txtMyname
        '
        Me.txtMyname.AcceptsReturn = True
        Me.txtMyname.BackColor = System.Drawing.SystemColors.Window
        Me.txtMyname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMyname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMyname.Location = New System.Drawing.Point(104, 40)
        Me.txtMyname.MaxLength = 0
        Me.txtMyname.Name = "txtMyname"
        Me.txtMyname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMyname.Size = New System.Drawing.Size(113, 19)
        Me.txtMyname.TabIndex = 21
        '
        'txtYrname
        '
        Me.txtYrname.AcceptsReturn = True
        Me.txtYrname.BackColor = System.Drawing.SystemColors.Window
        Me.txtYrname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtYrname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtYrname.Location = New System.Drawing.Point(296, 40)
        Me.txtYrname.MaxLength = 0
        Me.txtYrname.Name = "txtYrname"
        Me.txtYrname.ReadOnly = True
        Me.txtYrname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtYrname.Size = New System.Drawing.Size(105, 19)
        Me.txtYrname.TabIndex = 20
        '
        'Dcl_Talent
        '
        Me.Dcl_Talent.BackColor = System.Drawing.SystemColors.Window
        Me.Dcl_Talent.Cursor = System.Windows.Forms.Cursors.Default
        Me.Dcl_Talent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dcl_Talent.Location = New System.Drawing.Point(104, 72)
        Me.Dcl_Talent.Name = "Dcl_Talent"
        Me.Dcl_Talent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dcl_Talent.Size = New System.Drawing.Size(97, 20)
        Me.Dcl_Talent.TabIndex = 19
        Me.Dcl_Talent.Text = "6  級"
        '
        'txtYrrank
        '
        Me.txtYrrank.AcceptsReturn = True
        Me.txtYrrank.BackColor = System.Drawing.SystemColors.Window
        Me.txtYrrank.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtYrrank.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtYrrank.Location = New System.Drawing.Point(296, 72)
        Me.txtYrrank.MaxLength = 0
        Me.txtYrrank.Name = "txtYrrank"
        Me.txtYrrank.ReadOnly = True
        Me.txtYrrank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtYrrank.Size = New System.Drawing.Size(81, 19)
        Me.txtYrrank.TabIndex = 18
        '
        'lstLog
        '
        Me.lstLog.BackColor = System.Drawing.SystemColors.Window
        Me.lstLog.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstLog.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstLog.ItemHeight = 12
        Me.lstLog.Location = New System.Drawing.Point(216, 152)
        Me.lstLog.Name = "lstLog"
        Me.lstLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstLog.Size = New System.Drawing.Size(185, 64)
        Me.lstLog.TabIndex = 17
        '
        'Dcl_Handy
        '
        Me.Dcl_Handy.BackColor = System.Drawing.SystemColors.Window
        Me.Dcl_Handy.Cursor = System.Windows.Forms.Cursors.Default
        Me.Dcl_Handy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dcl_Handy.Location = New System.Drawing.Point(104, 104)
        Me.Dcl_Handy.Name = "Dcl_Handy"
        Me.Dcl_Handy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dcl_Handy.Size = New System.Drawing.Size(97, 20)
        Me.Dcl_Handy.TabIndex = 16
        Me.Dcl_Handy.Text = "タ   イ"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.Option5)
        Me.Frame4.Controls.Add(Me.Option6)
        Me.Frame4.Controls.Add(Me.Option7)
        Me.Frame4.Controls.Add(Me.Label14)
        Me.Frame4.Controls.Add(Me.Label15)
        Me.Frame4.Controls.Add(Me.Label16)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(216, 72)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(74, 73)
        Me.Frame4.TabIndex = 9
        Me.Frame4.TabStop = False
        '
        'Option5
        '
        Me.Option5.BackColor = System.Drawing.SystemColors.Control
        Me.Option5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option5.Location = New System.Drawing.Point(8, 16)
        Me.Option5.Name = "Option5"
        Me.Option5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option5.Size = New System.Drawing.Size(17, 12)
        Me.Option5.TabIndex = 12
        Me.Option5.TabStop = True
        Me.Option5.Text = "Option5"
        Me.Option5.UseVisualStyleBackColor = False
        '
        'Option6
        '
        Me.Option6.BackColor = System.Drawing.SystemColors.Control
        Me.Option6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option6.Location = New System.Drawing.Point(8, 32)
        Me.Option6.Name = "Option6"
        Me.Option6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option6.Size = New System.Drawing.Size(17, 17)
        Me.Option6.TabIndex = 11
        Me.Option6.TabStop = True
        Me.Option6.Text = "Option6"
        Me.Option6.UseVisualStyleBackColor = False
        '
        'Option7
        '
        Me.Option7.BackColor = System.Drawing.SystemColors.Control
        Me.Option7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option7.Location = New System.Drawing.Point(8, 48)
        Me.Option7.Name = "Option7"
        Me.Option7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option7.Size = New System.Drawing.Size(17, 17)
        Me.Option7.TabIndex = 10
        Me.Option7.TabStop = True
        Me.Option7.Text = "Option7"
        Me.Option7.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(32, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(25, 17)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "ﾀ ｲ"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(32, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(41, 17)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "ｵｶｾﾙ"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(32, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(33, 17)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "ｵｸ"
        '
        'txtComment
        '
        Me.txtComment.BackColor = System.Drawing.SystemColors.Window
        Me.txtComment.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtComment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComment.Location = New System.Drawing.Point(32, 160)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComment.Size = New System.Drawing.Size(169, 20)
        Me.txtComment.TabIndex = 8
        Me.txtComment.Text = "なし"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(92, 25)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "名前登録 (英数Max16)"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(18, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(71, 17)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "申告棋力"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(32, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(57, 17)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "コメント"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(304, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(81, 17)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "会話履歴"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(120, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(41, 17)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "自分"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(296, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(41, 17)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "相手"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(16, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(82, 17)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "申し出ﾊﾝﾃﾞｲ"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Option1)
        Me.Frame1.Controls.Add(Me.Option2)
        Me.Frame1.Controls.Add(Me.lstComp)
        Me.Frame1.Controls.Add(Me.Option3)
        Me.Frame1.Controls.Add(Me.txtSvrName)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(16, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(409, 113)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "対局状況"
        '
        'Option1
        '
        Me.Option1.BackColor = System.Drawing.SystemColors.Control
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.Location = New System.Drawing.Point(16, 36)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(105, 16)
        Me.Option1.TabIndex = 5
        Me.Option1.TabStop = True
        Me.Option1.Text = "　待機"
        Me.Option1.UseVisualStyleBackColor = False
        '
        'Option2
        '
        Me.Option2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.Location = New System.Drawing.Point(16, 64)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(105, 17)
        Me.Option2.TabIndex = 4
        Me.Option2.TabStop = True
        Me.Option2.Text = "　相手あり"
        Me.Option2.UseVisualStyleBackColor = False
        '
        'lstComp
        '
        Me.lstComp.BackColor = System.Drawing.SystemColors.Window
        Me.lstComp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstComp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstComp.ItemHeight = 12
        Me.lstComp.Location = New System.Drawing.Point(192, 40)
        Me.lstComp.Name = "lstComp"
        Me.lstComp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstComp.Size = New System.Drawing.Size(209, 64)
        Me.lstComp.TabIndex = 3
        '
        'Option3
        '
        Me.Option3.BackColor = System.Drawing.Color.Green
        Me.Option3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option3.Location = New System.Drawing.Point(16, 88)
        Me.Option3.Name = "Option3"
        Me.Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option3.Size = New System.Drawing.Size(105, 17)
        Me.Option3.TabIndex = 2
        Me.Option3.TabStop = True
        Me.Option3.Text = "　対局者確定"
        Me.Option3.UseVisualStyleBackColor = False
        '
        'txtSvrName
        '
        Me.txtSvrName.AcceptsReturn = True
        Me.txtSvrName.BackColor = System.Drawing.SystemColors.Window
        Me.txtSvrName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSvrName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSvrName.Location = New System.Drawing.Point(192, 16)
        Me.txtSvrName.MaxLength = 0
        Me.txtSvrName.Name = "txtSvrName"
        Me.txtSvrName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSvrName.Size = New System.Drawing.Size(209, 19)
        Me.txtSvrName.TabIndex = 1
        Me.txtSvrName.Text = "http://go-match.example/tiny_cgi/Igo/IgoMatch02.php"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(73, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "ｻｰﾊﾞURL"
        '
        'polTimer
        '
        Me.polTimer.Interval = 1
        '
        'Help
        '
        Me.Help.BackColor = System.Drawing.SystemColors.Control
        Me.Help.Cursor = System.Windows.Forms.Cursors.Default
        Me.Help.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Help.Location = New System.Drawing.Point(431, 1)
        Me.Help.Name = "Help"
        Me.Help.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Help.Size = New System.Drawing.Size(49, 25)
        Me.Help.TabIndex = 37
        Me.Help.Text = "ﾍﾙﾌﾟ"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Helpm})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(501, 26)
        Me.MainMenu1.TabIndex = 39
        '
        'Helpm
        '
        Me.Helpm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HDisp, Me.License})
        Me.Helpm.Name = "Helpm"
        Me.Helpm.Size = New System.Drawing.Size(44, 22)
        Me.Helpm.Text = "ﾍﾙﾌﾟ"
        '
        'HDisp
        '
        Me.HDisp.Name = "HDisp"
        Me.HDisp.Size = New System.Drawing.Size(124, 22)
        Me.HDisp.Text = "ﾍﾙﾌﾟ表示"
        '
        'License
        '
        Me.License.Name = "License"
        Me.License.Size = New System.Drawing.Size(124, 22)
        Me.License.Text = "ﾗｲｾﾝｽ"
        '
        'SbrMessage
        '
        Me.SbrMessage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.SbrMessage.Location = New System.Drawing.Point(0, 396)
        Me.SbrMessage.MaximumSize = New System.Drawing.Size(501, 22)
        Me.SbrMessage.Name = "SbrMessage"
        Me.SbrMessage.Size = New System.Drawing.Size(501, 22)
        Me.SbrMessage.Stretch = False
        Me.SbrMessage.TabIndex = 40
        Me.SbrMessage.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(46, 17)
        Me.ToolStripStatusLabel1.Text = "Label1"
        '
        'EntryFm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(501, 418)
        Me.Controls.Add(Me.SbrMessage)
        Me.Controls.Add(Me.cmdYoyaku)
        Me.Controls.Add(Me.cmdModori)
        Me.Controls.Add(Me.FightPerson)
        Me.Controls.Add(Me.Entry)
        Me.Controls.Add(Me.cmdDisconnect)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cmdSendAccept)
        Me.Controls.Add(Me.cmdTxtSend)
        Me.Controls.Add(Me.cmdConnect)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Help)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(11, 49)
        Me.Name = "EntryFm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "対局準備"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.SbrMessage.ResumeLayout(False)
        Me.SbrMessage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SbrMessage As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
#End Region
End Class
