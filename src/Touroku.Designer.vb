<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Touroku
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
	'Windows フォーム デザイナで必要です。
    Dim components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command4 As System.Windows.Forms.Button
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents KifuList As System.Windows.Forms.ListBox
    Public WithEvents Text5 As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents HDisp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents License As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Helpm As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Touroku))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command4 = New System.Windows.Forms.Button
        Me.Command3 = New System.Windows.Forms.Button
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.KifuList = New System.Windows.Forms.ListBox
        Me.Text5 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.Helpm = New System.Windows.Forms.ToolStripMenuItem
        Me.HDisp = New System.Windows.Forms.ToolStripMenuItem
        Me.License = New System.Windows.Forms.ToolStripMenuItem
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        '
        'Touroku
        '
        Me.Text = "棋譜登録"
        Me.ClientSize = New System.Drawing.Size(472, 389)
        Me.Location = New System.Drawing.Point(11, 49)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "Touroku"
        '
        'Command4
        '
        Me.Command4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Command4.Text = "ｷｬﾝｾﾙ"
        Me.Command4.Size = New System.Drawing.Size(81, 25)
        Me.Command4.Location = New System.Drawing.Point(320, 360)
        Me.Command4.TabIndex = 16
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.CausesValidation = True
        Me.Command4.Enabled = True
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.TabStop = True
        Me.Command4.Name = "Command4"
        '
        'Command3
        '
        Me.Command3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Command3.Text = "ＯＫ"
        Me.Command3.Size = New System.Drawing.Size(81, 25)
        Me.Command3.Location = New System.Drawing.Point(320, 328)
        Me.Command3.TabIndex = 15
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.CausesValidation = True
        Me.Command3.Enabled = True
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.TabStop = True
        Me.Command3.Name = "Command3"
        '
        'Command2
        '
        Me.Command2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Command2.Text = "入替"
        Me.Command2.Size = New System.Drawing.Size(81, 25)
        Me.Command2.Location = New System.Drawing.Point(320, 296)
        Me.Command2.TabIndex = 14
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.CausesValidation = True
        Me.Command2.Enabled = True
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.TabStop = True
        Me.Command2.Name = "Command2"
        '
        'Command1
        '
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Command1.Text = "追加"
        Me.Command1.Size = New System.Drawing.Size(81, 25)
        Me.Command1.Location = New System.Drawing.Point(320, 264)
        Me.Command1.TabIndex = 13
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.CausesValidation = True
        Me.Command1.Enabled = True
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.TabStop = True
        Me.Command1.Name = "Command1"
        '
        'Frame2
        '
        Me.Frame2.Text = "ﾌｧｲﾙ"
        Me.Frame2.Size = New System.Drawing.Size(273, 105)
        Me.Frame2.Location = New System.Drawing.Point(24, 272)
        Me.Frame2.TabIndex = 9
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Enabled = True
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Visible = True
        Me.Frame2.Name = "Frame2"
        '
        'KifuList
        '
        Me.KifuList.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KifuList.Size = New System.Drawing.Size(241, 40)
        Me.KifuList.Location = New System.Drawing.Point(16, 48)
        Me.KifuList.TabIndex = 11
        Me.KifuList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.KifuList.BackColor = System.Drawing.SystemColors.Window
        Me.KifuList.CausesValidation = True
        Me.KifuList.Enabled = True
        Me.KifuList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KifuList.IntegralHeight = True
        Me.KifuList.Cursor = System.Windows.Forms.Cursors.Default
        Me.KifuList.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.KifuList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KifuList.Sorted = False
        Me.KifuList.TabStop = True
        Me.KifuList.Visible = True
        Me.KifuList.MultiColumn = False
        Me.KifuList.Name = "KifuList"
        '
        'Text5
        '
        Me.Text5.AutoSize = False
        Me.Text5.Size = New System.Drawing.Size(57, 18)
        Me.Text5.Location = New System.Drawing.Point(112, 16)
        Me.Text5.TabIndex = 10
        Me.Text5.Text = "Text5"
        Me.Text5.AcceptsReturn = True
        Me.Text5.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Text5.BackColor = System.Drawing.SystemColors.Window
        Me.Text5.CausesValidation = True
        Me.Text5.Enabled = True
        Me.Text5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text5.HideSelection = True
        Me.Text5.ReadOnly = False
        Me.Text5.MaxLength = 0
        Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text5.Multiline = False
        Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text5.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text5.TabStop = True
        Me.Text5.Visible = True
        Me.Text5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Text5.Name = "Text5"
        '
        'Label5
        '
        Me.Label5.Text = "ﾌｧｲﾙｲﾝﾃﾞｯｸｽ"
        Me.Label5.Size = New System.Drawing.Size(73, 17)
        Me.Label5.Location = New System.Drawing.Point(16, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Enabled = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.UseMnemonic = True
        Me.Label5.Visible = True
        Me.Label5.AutoSize = False
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label5.Name = "Label5"
        '
        'Frame1
        '
        Me.Frame1.Text = "登録内容"
        Me.Frame1.Size = New System.Drawing.Size(345, 217)
        Me.Frame1.Location = New System.Drawing.Point(24, 32)
        Me.Frame1.TabIndex = 0
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Enabled = True
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Visible = True
        Me.Frame1.Name = "Frame1"
        '
        'Text4
        '
        Me.Text4.AutoSize = False
        Me.Text4.Size = New System.Drawing.Size(185, 25)
        Me.Text4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Text4.Location = New System.Drawing.Point(144, 168)
        Me.Text4.TabIndex = 4
        Me.Text4.Text = "(例) 白三目半勝ち+ｴﾝﾀｰ"
        Me.Text4.AcceptsReturn = True
        Me.Text4.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Text4.BackColor = System.Drawing.SystemColors.Window
        Me.Text4.CausesValidation = True
        Me.Text4.Enabled = True
        Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text4.HideSelection = True
        Me.Text4.ReadOnly = False
        Me.Text4.MaxLength = 0
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.Multiline = False
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text4.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text4.TabStop = True
        Me.Text4.Visible = True
        Me.Text4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Text4.Name = "Text4"
        '
        'Text3
        '
        Me.Text3.AutoSize = False
        Me.Text3.Size = New System.Drawing.Size(185, 25)
        Me.Text3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Text3.Location = New System.Drawing.Point(144, 120)
        Me.Text3.TabIndex = 3
        Me.Text3.Text = "(例) 林  海峯  九段+ｴﾝﾀｰ"
        Me.Text3.AcceptsReturn = True
        Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Text3.BackColor = System.Drawing.SystemColors.Window
        Me.Text3.CausesValidation = True
        Me.Text3.Enabled = True
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.HideSelection = True
        Me.Text3.ReadOnly = False
        Me.Text3.MaxLength = 0
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.Multiline = False
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text3.TabStop = True
        Me.Text3.Visible = True
        Me.Text3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Text3.Name = "Text3"
        '
        'Text2
        '
        Me.Text2.AutoSize = False
        Me.Text2.Size = New System.Drawing.Size(193, 25)
        Me.Text2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Text2.Location = New System.Drawing.Point(144, 72)
        Me.Text2.TabIndex = 2
        Me.Text2.Text = "(例） 小林 光一九段+ｴﾝﾀｰ"
        Me.Text2.AcceptsReturn = True
        Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.CausesValidation = True
        Me.Text2.Enabled = True
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.HideSelection = True
        Me.Text2.ReadOnly = False
        Me.Text2.MaxLength = 0
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Multiline = False
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text2.TabStop = True
        Me.Text2.Visible = True
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Text2.Name = "Text2"
        '
        'Text1
        '
        Me.Text1.AutoSize = False
        Me.Text1.Size = New System.Drawing.Size(185, 25)
        Me.Text1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Text1.Location = New System.Drawing.Point(144, 24)
        Me.Text1.TabIndex = 1
        Me.Text1.Text = "(例) 第23期名人戦+ｴﾝﾀｰ"
        Me.Text1.AcceptsReturn = True
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.CausesValidation = True
        Me.Text1.Enabled = True
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.HideSelection = True
        Me.Text1.ReadOnly = False
        Me.Text1.MaxLength = 0
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Multiline = False
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text1.TabStop = True
        Me.Text1.Visible = True
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Text1.Name = "Text1"
        '
        'Label4
        '
        Me.Label4.Text = "結果コメント"
        Me.Label4.Size = New System.Drawing.Size(89, 25)
        Me.Label4.Location = New System.Drawing.Point(24, 168)
        Me.Label4.TabIndex = 8
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Enabled = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.UseMnemonic = True
        Me.Label4.Visible = True
        Me.Label4.AutoSize = False
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        Me.Label3.Text = "対局者 白番"
        Me.Label3.Size = New System.Drawing.Size(97, 25)
        Me.Label3.Location = New System.Drawing.Point(24, 120)
        Me.Label3.TabIndex = 7
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Enabled = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.UseMnemonic = True
        Me.Label3.Visible = True
        Me.Label3.AutoSize = False
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        Me.Label2.Text = "対局者 黒番"
        Me.Label2.Size = New System.Drawing.Size(97, 25)
        Me.Label2.Location = New System.Drawing.Point(24, 72)
        Me.Label2.TabIndex = 6
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Enabled = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.UseMnemonic = True
        Me.Label2.Visible = True
        Me.Label2.AutoSize = False
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        Me.Label1.Text = "棋戦名"
        Me.Label1.Size = New System.Drawing.Size(97, 25)
        Me.Label1.Location = New System.Drawing.Point(24, 24)
        Me.Label1.TabIndex = 5
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Enabled = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = False
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        '
        'Label6
        '
        Me.Label6.Text = "追加、入替で位置指定を行う場合はLB該当位置を選択する"
        Me.Label6.Size = New System.Drawing.Size(313, 17)
        Me.Label6.Location = New System.Drawing.Point(0, 256)
        Me.Label6.TabIndex = 17
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Enabled = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.UseMnemonic = True
        Me.Label6.Visible = True
        Me.Label6.AutoSize = False
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label6.Name = "Label6"
        '
        'Helpm
        '
        Me.Helpm.Name = "Helpm"
        Me.Helpm.Text = "ﾍﾙﾌﾟ"
        Me.Helpm.Checked = False
        Me.Helpm.Enabled = True
        Me.Helpm.Visible = True
        '
        'HDisp
        '
        Me.HDisp.Name = "HDisp"
        Me.HDisp.Text = "ﾍﾙﾌﾟ表示"
        Me.HDisp.Checked = False
        Me.HDisp.Enabled = True
        Me.HDisp.Visible = True
        '
        'License
        '
        Me.License.Name = "License"
        Me.License.Text = "ﾗｲｾﾝｽ"
        Me.License.Checked = False
        Me.License.Enabled = True
        Me.License.Visible = True
        '
        'Touroku
        '
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.KifuList)
        Me.Frame2.Controls.Add(Me.Text5)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Text4)
        Me.Frame1.Controls.Add(Me.Text3)
        Me.Frame1.Controls.Add(Me.Text2)
        Me.Frame1.Controls.Add(Me.Text1)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Helpm})
        Me.Helpm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HDisp, Me.License})
        Me.Controls.Add(Me.MainMenu1)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.MainMenu1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
