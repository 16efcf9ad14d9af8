Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class GameRecordForm
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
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
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Command4 As System.Windows.Forms.Button
	Public WithEvents Option3 As System.Windows.Forms.RadioButton
	Public WithEvents Option2 As System.Windows.Forms.RadioButton
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Text3 As System.Windows.Forms.TextBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Image6 As System.Windows.Forms.PictureBox
	Public WithEvents Image7 As System.Windows.Forms.PictureBox
	Public WithEvents Image5 As System.Windows.Forms.PictureBox
	Public WithEvents _Image1_0 As System.Windows.Forms.PictureBox
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents Image3 As System.Windows.Forms.PictureBox
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Help As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Image1 As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。 
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GameRecordForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command4 = New System.Windows.Forms.Button()
        Me.Option3 = New System.Windows.Forms.RadioButton()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Image6 = New System.Windows.Forms.PictureBox()
        Me.Image7 = New System.Windows.Forms.PictureBox()
        Me.Image5 = New System.Windows.Forms.PictureBox()
        Me._Image1_0 = New System.Windows.Forms.PictureBox()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.Image3 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Help = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Image1 = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Image20 = New System.Windows.Forms.PictureBox()
        Me.Image19 = New System.Windows.Forms.PictureBox()
        Me.Image18 = New System.Windows.Forms.PictureBox()
        Me.Image17 = New System.Windows.Forms.PictureBox()
        Me.Image16 = New System.Windows.Forms.PictureBox()
        Me.Image15 = New System.Windows.Forms.PictureBox()
        Me.Image14 = New System.Windows.Forms.PictureBox()
        Me.Image13 = New System.Windows.Forms.PictureBox()
        Me.Image12 = New System.Windows.Forms.PictureBox()
        Me.Image11 = New System.Windows.Forms.PictureBox()
        Me.Image4 = New System.Windows.Forms.PictureBox()
        CType(Me.Image6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.Image20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.Enabled = False
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(272, 376)
        Me.Command4.Name = "Command4"
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(57, 25)
        Me.Command4.TabIndex = 21
        Me.Command4.Text = "地計算"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Option3
        '
        Me.Option3.BackColor = System.Drawing.SystemColors.Control
        Me.Option3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option3.Location = New System.Drawing.Point(352, 384)
        Me.Option3.Name = "Option3"
        Me.Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option3.Size = New System.Drawing.Size(17, 17)
        Me.Option3.TabIndex = 9
        Me.Option3.TabStop = True
        Me.Option3.Text = "Option3"
        Me.Option3.UseVisualStyleBackColor = False
        '
        'Option2
        '
        Me.Option2.BackColor = System.Drawing.SystemColors.Control
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.Location = New System.Drawing.Point(352, 368)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(17, 17)
        Me.Option2.TabIndex = 8
        Me.Option2.TabStop = True
        Me.Option2.Text = "Option2"
        Me.Option2.UseVisualStyleBackColor = False
        '
        'Option1
        '
        Me.Option1.BackColor = System.Drawing.SystemColors.Control
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.Location = New System.Drawing.Point(352, 352)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(17, 17)
        Me.Option1.TabIndex = 7
        Me.Option1.TabStop = True
        Me.Option1.Text = "Option1"
        Me.Option1.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(192, 376)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(65, 25)
        Me.Command3.TabIndex = 6
        Me.Command3.Text = "戻り"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(112, 376)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(65, 25)
        Me.Command2.TabIndex = 5
        Me.Command2.Text = "前手"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(24, 376)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(73, 25)
        Me.Command1.TabIndex = 4
        Me.Command1.Text = "次手"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.SystemColors.Window
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.Location = New System.Drawing.Point(408, 288)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(41, 19)
        Me.Text3.TabIndex = 3
        Me.Text3.Text = "Text3"
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(408, 104)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(41, 19)
        Me.Text2.TabIndex = 2
        Me.Text2.Text = "Text2"
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(408, 24)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(41, 19)
        Me.Text1.TabIndex = 1
        Me.Text1.Text = "Text1"
        '
        'Image6
        '
        Me.Image6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image6.Image = CType(resources.GetObject("Image6.Image"), System.Drawing.Image)
        Me.Image6.Location = New System.Drawing.Point(31, 66)
        Me.Image6.Name = "Image6"
        Me.Image6.Size = New System.Drawing.Size(33, 33)
        Me.Image6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image6.TabIndex = 0
        Me.Image6.TabStop = False
        Me.Image6.Visible = False
        '
        'Image7
        '
        Me.Image7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image7.Image = CType(resources.GetObject("Image7.Image"), System.Drawing.Image)
        Me.Image7.Location = New System.Drawing.Point(85, 66)
        Me.Image7.Name = "Image7"
        Me.Image7.Size = New System.Drawing.Size(33, 33)
        Me.Image7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image7.TabIndex = 1
        Me.Image7.TabStop = False
        Me.Image7.Visible = False
        '
        'Image5
        '
        Me.Image5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image5.Image = CType(resources.GetObject("Image5.Image"), System.Drawing.Image)
        Me.Image5.Location = New System.Drawing.Point(235, 22)
        Me.Image5.Name = "Image5"
        Me.Image5.Size = New System.Drawing.Size(33, 33)
        Me.Image5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image5.TabIndex = 2
        Me.Image5.TabStop = False
        Me.Image5.Visible = False
        '
        '_Image1_0
        '
        Me._Image1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.SetIndex(Me._Image1_0, CType(0, Short))
        Me._Image1_0.Location = New System.Drawing.Point(31, 22)
        Me._Image1_0.Name = "_Image1_0"
        Me._Image1_0.Size = New System.Drawing.Size(33, 33)
        Me._Image1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._Image1_0.TabIndex = 4
        Me._Image1_0.TabStop = False
        Me._Image1_0.Visible = False
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(85, 22)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(33, 33)
        Me.Image2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image2.TabIndex = 5
        Me.Image2.TabStop = False
        Me.Image2.Visible = False
        '
        'Image3
        '
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Location = New System.Drawing.Point(134, 22)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(33, 33)
        Me.Image3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image3.TabIndex = 6
        Me.Image3.TabStop = False
        Me.Image3.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(376, 384)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(65, 17)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "並べ変え"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(376, 368)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(57, 9)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "ハマ詰め"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(376, 352)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(57, 9)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "ダメ詰め"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(352, 288)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(57, 25)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "黒番      ●  ﾊﾏ石"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(352, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(57, 33)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "白番      ○  ﾊﾏ石"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(352, 184)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(105, 97)
        Me.Label4.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(352, 320)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(105, 25)
        Me.Label3.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(352, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(105, 25)
        Me.Label2.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(360, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(41, 25)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "着手No"
        '
        'Help
        '
        Me.Help.BackColor = System.Drawing.SystemColors.Control
        Me.Help.Cursor = System.Windows.Forms.Cursors.Default
        Me.Help.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Help.Location = New System.Drawing.Point(400, 0)
        Me.Help.Name = "Help"
        Me.Help.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Help.Size = New System.Drawing.Size(49, 17)
        Me.Help.TabIndex = 11
        Me.Help.Text = "ﾍﾙﾌﾟ"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(352, 144)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(105, 25)
        Me.Label11.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Image20)
        Me.Panel1.Controls.Add(Me.Image19)
        Me.Panel1.Controls.Add(Me.Image18)
        Me.Panel1.Controls.Add(Me.Image17)
        Me.Panel1.Controls.Add(Me.Image16)
        Me.Panel1.Controls.Add(Me.Image15)
        Me.Panel1.Controls.Add(Me.Image14)
        Me.Panel1.Controls.Add(Me.Image13)
        Me.Panel1.Controls.Add(Me.Image12)
        Me.Panel1.Controls.Add(Me.Image11)
        Me.Panel1.Controls.Add(Me.Image4)
        Me.Panel1.Controls.Add(Me._Image1_0)
        Me.Panel1.Controls.Add(Me.Image6)
        Me.Panel1.Controls.Add(Me.Image7)
        Me.Panel1.Controls.Add(Me.Image2)
        Me.Panel1.Controls.Add(Me.Image3)
        Me.Panel1.Controls.Add(Me.Image5)
        Me.Panel1.Location = New System.Drawing.Point(24, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(323, 342)
        Me.Panel1.TabIndex = 22
        '
        'Image20
        '
        Me.Image20.Image = CType(resources.GetObject("Image20.Image"), System.Drawing.Image)
        Me.Image20.Location = New System.Drawing.Point(235, 197)
        Me.Image20.Name = "Image20"
        Me.Image20.Size = New System.Drawing.Size(33, 33)
        Me.Image20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image20.TabIndex = 23
        Me.Image20.TabStop = False
        Me.Image20.Visible = False
        '
        'Image19
        '
        Me.Image19.Image = CType(resources.GetObject("Image19.Image"), System.Drawing.Image)
        Me.Image19.Location = New System.Drawing.Point(190, 197)
        Me.Image19.Name = "Image19"
        Me.Image19.Size = New System.Drawing.Size(33, 33)
        Me.Image19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image19.TabIndex = 22
        Me.Image19.TabStop = False
        Me.Image19.Visible = False
        '
        'Image18
        '
        Me.Image18.Image = CType(resources.GetObject("Image18.Image"), System.Drawing.Image)
        Me.Image18.Location = New System.Drawing.Point(137, 197)
        Me.Image18.Name = "Image18"
        Me.Image18.Size = New System.Drawing.Size(33, 33)
        Me.Image18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image18.TabIndex = 21
        Me.Image18.TabStop = False
        Me.Image18.Visible = False
        '
        'Image17
        '
        Me.Image17.Image = CType(resources.GetObject("Image17.Image"), System.Drawing.Image)
        Me.Image17.Location = New System.Drawing.Point(88, 197)
        Me.Image17.Name = "Image17"
        Me.Image17.Size = New System.Drawing.Size(33, 33)
        Me.Image17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image17.TabIndex = 20
        Me.Image17.TabStop = False
        Me.Image17.Visible = False
        '
        'Image16
        '
        Me.Image16.Image = CType(resources.GetObject("Image16.Image"), System.Drawing.Image)
        Me.Image16.Location = New System.Drawing.Point(33, 197)
        Me.Image16.Name = "Image16"
        Me.Image16.Size = New System.Drawing.Size(33, 33)
        Me.Image16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image16.TabIndex = 19
        Me.Image16.TabStop = False
        Me.Image16.Visible = False
        '
        'Image15
        '
        Me.Image15.Image = CType(resources.GetObject("Image15.Image"), System.Drawing.Image)
        Me.Image15.Location = New System.Drawing.Point(235, 120)
        Me.Image15.Name = "Image15"
        Me.Image15.Size = New System.Drawing.Size(33, 33)
        Me.Image15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image15.TabIndex = 18
        Me.Image15.TabStop = False
        Me.Image15.Visible = False
        '
        'Image14
        '
        Me.Image14.Image = CType(resources.GetObject("Image14.Image"), System.Drawing.Image)
        Me.Image14.Location = New System.Drawing.Point(187, 120)
        Me.Image14.Name = "Image14"
        Me.Image14.Size = New System.Drawing.Size(33, 33)
        Me.Image14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image14.TabIndex = 17
        Me.Image14.TabStop = False
        Me.Image14.Visible = False
        '
        'Image13
        '
        Me.Image13.Image = CType(resources.GetObject("Image13.Image"), System.Drawing.Image)
        Me.Image13.Location = New System.Drawing.Point(134, 120)
        Me.Image13.Name = "Image13"
        Me.Image13.Size = New System.Drawing.Size(33, 33)
        Me.Image13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image13.TabIndex = 16
        Me.Image13.TabStop = False
        Me.Image13.Visible = False
        '
        'Image12
        '
        Me.Image12.Image = CType(resources.GetObject("Image12.Image"), System.Drawing.Image)
        Me.Image12.Location = New System.Drawing.Point(85, 120)
        Me.Image12.Name = "Image12"
        Me.Image12.Size = New System.Drawing.Size(33, 33)
        Me.Image12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image12.TabIndex = 15
        Me.Image12.TabStop = False
        Me.Image12.Visible = False
        '
        'Image11
        '
        Me.Image11.Image = CType(resources.GetObject("Image11.Image"), System.Drawing.Image)
        Me.Image11.Location = New System.Drawing.Point(30, 120)
        Me.Image11.Name = "Image11"
        Me.Image11.Size = New System.Drawing.Size(33, 33)
        Me.Image11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image11.TabIndex = 14
        Me.Image11.TabStop = False
        Me.Image11.Visible = False
        '
        'Image4
        '
        Me.Image4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image4.Image = CType(resources.GetObject("Image4.Image"), System.Drawing.Image)
        Me.Image4.Location = New System.Drawing.Point(187, 22)
        Me.Image4.Name = "Image4"
        Me.Image4.Size = New System.Drawing.Size(33, 33)
        Me.Image4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image4.TabIndex = 7
        Me.Image4.TabStop = False
        Me.Image4.Visible = False
        '
        'GameRecordForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(455, 419)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.Option3)
        Me.Controls.Add(Me.Option2)
        Me.Controls.Add(Me.Option1)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Help)
        Me.Controls.Add(Me.Label11)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "GameRecordForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "棋譜表示"
        CType(Me.Image6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.Image20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Public WithEvents Image4 As System.Windows.Forms.PictureBox
	Public WithEvents Image19 As System.Windows.Forms.PictureBox
	Friend WithEvents Image18 As System.Windows.Forms.PictureBox
	Friend WithEvents Image17 As System.Windows.Forms.PictureBox
	Friend WithEvents Image16 As System.Windows.Forms.PictureBox
	Friend WithEvents Image15 As System.Windows.Forms.PictureBox
	Friend WithEvents Image14 As System.Windows.Forms.PictureBox
	Friend WithEvents Image13 As System.Windows.Forms.PictureBox
	Friend WithEvents Image12 As System.Windows.Forms.PictureBox
	Friend WithEvents Image11 As System.Windows.Forms.PictureBox
	Friend WithEvents Image20 As System.Windows.Forms.PictureBox
#End Region 
End Class
