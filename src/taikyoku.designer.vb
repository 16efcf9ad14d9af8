<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Taikyoku
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'フォームは、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            Static fTerminateCalled As Boolean
            If Not fTerminateCalled Then
                Form_Terminate()
                fTerminateCalled = True
            End If
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    '注意: 以下のプロシージャは、Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    Public WithEvents cmdCalc As System.Windows.Forms.Button
    Friend WithEvents Image20 As System.Windows.Forms.PictureBox
    Public WithEvents Image19 As System.Windows.Forms.PictureBox
    Friend WithEvents Image18 As System.Windows.Forms.PictureBox
    Friend WithEvents Image17 As System.Windows.Forms.PictureBox
    Friend WithEvents Image16 As System.Windows.Forms.PictureBox
    Friend WithEvents Image15 As System.Windows.Forms.PictureBox
    Friend WithEvents Image14 As System.Windows.Forms.PictureBox
    Friend WithEvents Image13 As System.Windows.Forms.PictureBox
    Friend WithEvents Image12 As System.Windows.Forms.PictureBox
    Friend WithEvents Image11 As System.Windows.Forms.PictureBox
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents cmdTimeSet As System.Windows.Forms.Button
    Public WithEvents Text5 As System.Windows.Forms.TextBox
    Public WithEvents Option3 As System.Windows.Forms.RadioButton
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents cmdMsg As System.Windows.Forms.Button
    Public WithEvents Image7 As System.Windows.Forms.PictureBox
    Public WithEvents Image5 As System.Windows.Forms.PictureBox
    Public WithEvents Image3 As System.Windows.Forms.PictureBox
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents _Image1_0 As System.Windows.Forms.PictureBox
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents cmdDecEnd As System.Windows.Forms.Button
    Public WithEvents cmdReg As System.Windows.Forms.Button
    Public WithEvents cmdReturn As System.Windows.Forms.Button
    Public WithEvents Option1 As System.Windows.Forms.RadioButton
    Public WithEvents Option2 As System.Windows.Forms.RadioButton
    Public WithEvents Timer2 As System.Windows.Forms.Timer
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Help As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Image1 As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Image4 As System.Windows.Forms.PictureBox
    Public WithEvents Image6 As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Taikyoku))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCalc = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmdTimeSet = New System.Windows.Forms.Button
        Me.Text5 = New System.Windows.Forms.TextBox
        Me.Option3 = New System.Windows.Forms.RadioButton
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.cmdMsg = New System.Windows.Forms.Button
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.Image20 = New System.Windows.Forms.PictureBox
        Me.Image19 = New System.Windows.Forms.PictureBox
        Me.Image18 = New System.Windows.Forms.PictureBox
        Me.Image17 = New System.Windows.Forms.PictureBox
        Me.Image16 = New System.Windows.Forms.PictureBox
        Me.Image15 = New System.Windows.Forms.PictureBox
        Me.Image14 = New System.Windows.Forms.PictureBox
        Me.Image13 = New System.Windows.Forms.PictureBox
        Me.Image12 = New System.Windows.Forms.PictureBox
        Me.Image11 = New System.Windows.Forms.PictureBox
        Me.Image7 = New System.Windows.Forms.PictureBox
        Me.Image5 = New System.Windows.Forms.PictureBox
        Me.Image3 = New System.Windows.Forms.PictureBox
        Me.Image2 = New System.Windows.Forms.PictureBox
        Me._Image1_0 = New System.Windows.Forms.PictureBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.cmdDecEnd = New System.Windows.Forms.Button
        Me.cmdReg = New System.Windows.Forms.Button
        Me.cmdReturn = New System.Windows.Forms.Button
        Me.Option1 = New System.Windows.Forms.RadioButton
        Me.Option2 = New System.Windows.Forms.RadioButton
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Text6 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Help = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Image1 = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Image4 = New System.Windows.Forms.PictureBox
        Me.Image6 = New System.Windows.Forms.PictureBox
        Me.Picture1.SuspendLayout()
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
        CType(Me.Image7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCalc
        '
        Me.cmdCalc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalc.Enabled = False
        Me.cmdCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalc.Location = New System.Drawing.Point(264, 384)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalc.Size = New System.Drawing.Size(57, 25)
        Me.cmdCalc.TabIndex = 27
        Me.cmdCalc.Text = "地計算"
        Me.cmdCalc.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'cmdTimeSet
        '
        Me.cmdTimeSet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTimeSet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTimeSet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTimeSet.Location = New System.Drawing.Point(359, 237)
        Me.cmdTimeSet.Name = "cmdTimeSet"
        Me.cmdTimeSet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTimeSet.Size = New System.Drawing.Size(41, 33)
        Me.cmdTimeSet.TabIndex = 15
        Me.cmdTimeSet.Text = "時間ｾｯﾄ"
        Me.cmdTimeSet.UseVisualStyleBackColor = False
        '
        'Text5
        '
        Me.Text5.AcceptsReturn = True
        Me.Text5.BackColor = System.Drawing.SystemColors.Window
        Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text5.Location = New System.Drawing.Point(407, 237)
        Me.Text5.MaxLength = 0
        Me.Text5.Multiline = True
        Me.Text5.Name = "Text5"
        Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text5.Size = New System.Drawing.Size(57, 41)
        Me.Text5.TabIndex = 14
        Me.Text5.Text = "10" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Option3
        '
        Me.Option3.BackColor = System.Drawing.SystemColors.Control
        Me.Option3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option3.Location = New System.Drawing.Point(359, 389)
        Me.Option3.Name = "Option3"
        Me.Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option3.Size = New System.Drawing.Size(17, 20)
        Me.Option3.TabIndex = 13
        Me.Option3.TabStop = True
        Me.Option3.Text = "Option3"
        Me.Option3.UseVisualStyleBackColor = False
        '
        'Text4
        '
        Me.Text4.AcceptsReturn = True
        Me.Text4.BackColor = System.Drawing.SystemColors.Window
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text4.Location = New System.Drawing.Point(359, 189)
        Me.Text4.MaxLength = 0
        Me.Text4.Multiline = True
        Me.Text4.Name = "Text4"
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text4.Size = New System.Drawing.Size(129, 41)
        Me.Text4.TabIndex = 12
        Me.Text4.Text = "Text4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmdMsg
        '
        Me.cmdMsg.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMsg.Location = New System.Drawing.Point(415, 157)
        Me.cmdMsg.Name = "cmdMsg"
        Me.cmdMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMsg.Size = New System.Drawing.Size(73, 25)
        Me.cmdMsg.TabIndex = 11
        Me.cmdMsg.Text = "Msg送信"
        Me.cmdMsg.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Controls.Add(Me.Image6)
        Me.Picture1.Controls.Add(Me.Image4)
        Me.Picture1.Controls.Add(Me.Image20)
        Me.Picture1.Controls.Add(Me.Image19)
        Me.Picture1.Controls.Add(Me.Image18)
        Me.Picture1.Controls.Add(Me.Image17)
        Me.Picture1.Controls.Add(Me.Image16)
        Me.Picture1.Controls.Add(Me.Image15)
        Me.Picture1.Controls.Add(Me.Image14)
        Me.Picture1.Controls.Add(Me.Image13)
        Me.Picture1.Controls.Add(Me.Image12)
        Me.Picture1.Controls.Add(Me.Image11)
        Me.Picture1.Controls.Add(Me.Image7)
        Me.Picture1.Controls.Add(Me.Image5)
        Me.Picture1.Controls.Add(Me.Image3)
        Me.Picture1.Controls.Add(Me.Image2)
        Me.Picture1.Controls.Add(Me._Image1_0)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(24, 24)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(323, 342)
        Me.Picture1.TabIndex = 10
        Me.Picture1.TabStop = True
        '
        'Image20
        '
        Me.Image20.Image = CType(resources.GetObject("Image20.Image"), System.Drawing.Image)
        Me.Image20.Location = New System.Drawing.Point(248, 187)
        Me.Image20.Name = "Image20"
        Me.Image20.Size = New System.Drawing.Size(33, 33)
        Me.Image20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image20.TabIndex = 24
        Me.Image20.TabStop = False
        Me.Image20.Visible = False
        '
        'Image19
        '
        Me.Image19.Image = CType(resources.GetObject("Image19.Image"), System.Drawing.Image)
        Me.Image19.Location = New System.Drawing.Point(184, 187)
        Me.Image19.Name = "Image19"
        Me.Image19.Size = New System.Drawing.Size(33, 33)
        Me.Image19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image19.TabIndex = 23
        Me.Image19.TabStop = False
        Me.Image19.Visible = False
        '
        'Image18
        '
        Me.Image18.Image = CType(resources.GetObject("Image18.Image"), System.Drawing.Image)
        Me.Image18.Location = New System.Drawing.Point(128, 187)
        Me.Image18.Name = "Image18"
        Me.Image18.Size = New System.Drawing.Size(33, 33)
        Me.Image18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image18.TabIndex = 22
        Me.Image18.TabStop = False
        Me.Image18.Visible = False
        '
        'Image17
        '
        Me.Image17.Image = CType(resources.GetObject("Image17.Image"), System.Drawing.Image)
        Me.Image17.Location = New System.Drawing.Point(72, 187)
        Me.Image17.Name = "Image17"
        Me.Image17.Size = New System.Drawing.Size(33, 33)
        Me.Image17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image17.TabIndex = 21
        Me.Image17.TabStop = False
        Me.Image17.Visible = False
        '
        'Image16
        '
        Me.Image16.Image = CType(resources.GetObject("Image16.Image"), System.Drawing.Image)
        Me.Image16.Location = New System.Drawing.Point(19, 187)
        Me.Image16.Name = "Image16"
        Me.Image16.Size = New System.Drawing.Size(33, 33)
        Me.Image16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image16.TabIndex = 20
        Me.Image16.TabStop = False
        Me.Image16.Visible = False
        '
        'Image15
        '
        Me.Image15.Image = CType(resources.GetObject("Image15.Image"), System.Drawing.Image)
        Me.Image15.Location = New System.Drawing.Point(248, 110)
        Me.Image15.Name = "Image15"
        Me.Image15.Size = New System.Drawing.Size(33, 33)
        Me.Image15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image15.TabIndex = 19
        Me.Image15.TabStop = False
        Me.Image15.Visible = False
        '
        'Image14
        '
        Me.Image14.Image = CType(resources.GetObject("Image14.Image"), System.Drawing.Image)
        Me.Image14.Location = New System.Drawing.Point(184, 110)
        Me.Image14.Name = "Image14"
        Me.Image14.Size = New System.Drawing.Size(33, 33)
        Me.Image14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image14.TabIndex = 18
        Me.Image14.TabStop = False
        Me.Image14.Visible = False
        '
        'Image13
        '
        Me.Image13.Image = CType(resources.GetObject("Image13.Image"), System.Drawing.Image)
        Me.Image13.Location = New System.Drawing.Point(128, 110)
        Me.Image13.Name = "Image13"
        Me.Image13.Size = New System.Drawing.Size(33, 33)
        Me.Image13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image13.TabIndex = 17
        Me.Image13.TabStop = False
        Me.Image13.Visible = False
        '
        'Image12
        '
        Me.Image12.Image = CType(resources.GetObject("Image12.Image"), System.Drawing.Image)
        Me.Image12.Location = New System.Drawing.Point(72, 110)
        Me.Image12.Name = "Image12"
        Me.Image12.Size = New System.Drawing.Size(33, 33)
        Me.Image12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image12.TabIndex = 16
        Me.Image12.TabStop = False
        Me.Image12.Visible = False
        '
        'Image11
        '
        Me.Image11.Image = CType(resources.GetObject("Image11.Image"), System.Drawing.Image)
        Me.Image11.Location = New System.Drawing.Point(16, 110)
        Me.Image11.Name = "Image11"
        Me.Image11.Size = New System.Drawing.Size(33, 33)
        Me.Image11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image11.TabIndex = 15
        Me.Image11.TabStop = False
        Me.Image11.Visible = False
        '
        'Image7
        '
        Me.Image7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image7.Image = CType(resources.GetObject("Image7.Image"), System.Drawing.Image)
        Me.Image7.Location = New System.Drawing.Point(72, 64)
        Me.Image7.Name = "Image7"
        Me.Image7.Size = New System.Drawing.Size(33, 33)
        Me.Image7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image7.TabIndex = 0
        Me.Image7.TabStop = False
        Me.Image7.Visible = False
        '
        'Image5
        '
        Me.Image5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image5.Image = CType(resources.GetObject("Image5.Image"), System.Drawing.Image)
        Me.Image5.Location = New System.Drawing.Point(248, 16)
        Me.Image5.Name = "Image5"
        Me.Image5.Size = New System.Drawing.Size(33, 33)
        Me.Image5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image5.TabIndex = 2
        Me.Image5.TabStop = False
        Me.Image5.Visible = False
        '
        'Image3
        '
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Location = New System.Drawing.Point(128, 16)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(33, 33)
        Me.Image3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image3.TabIndex = 4
        Me.Image3.TabStop = False
        Me.Image3.Visible = False
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(72, 16)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(33, 33)
        Me.Image2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image2.TabIndex = 5
        Me.Image2.TabStop = False
        Me.Image2.Visible = False
        '
        '_Image1_0
        '
        Me._Image1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.SetIndex(Me._Image1_0, CType(0, Short))
        Me._Image1_0.Location = New System.Drawing.Point(16, 16)
        Me._Image1_0.Name = "_Image1_0"
        Me._Image1_0.Size = New System.Drawing.Size(32, 32)
        Me._Image1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._Image1_0.TabIndex = 6
        Me._Image1_0.TabStop = False
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(415, 21)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(41, 19)
        Me.Text1.TabIndex = 9
        Me.Text1.Text = "Text1"
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(423, 53)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(33, 19)
        Me.Text2.TabIndex = 8
        Me.Text2.Text = "0"
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.SystemColors.Window
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.Location = New System.Drawing.Point(423, 285)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(33, 19)
        Me.Text3.TabIndex = 7
        Me.Text3.Text = "0"
        '
        'cmdDecEnd
        '
        Me.cmdDecEnd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDecEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDecEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDecEnd.Location = New System.Drawing.Point(16, 384)
        Me.cmdDecEnd.Name = "cmdDecEnd"
        Me.cmdDecEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDecEnd.Size = New System.Drawing.Size(73, 25)
        Me.cmdDecEnd.TabIndex = 6
        Me.cmdDecEnd.Text = "終局処理"
        Me.cmdDecEnd.UseVisualStyleBackColor = False
        '
        'cmdReg
        '
        Me.cmdReg.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReg.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReg.Location = New System.Drawing.Point(104, 384)
        Me.cmdReg.Name = "cmdReg"
        Me.cmdReg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReg.Size = New System.Drawing.Size(65, 25)
        Me.cmdReg.TabIndex = 5
        Me.cmdReg.Text = "登録"
        Me.cmdReg.UseVisualStyleBackColor = False
        '
        'cmdReturn
        '
        Me.cmdReturn.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReturn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReturn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReturn.Location = New System.Drawing.Point(184, 384)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReturn.Size = New System.Drawing.Size(65, 25)
        Me.cmdReturn.TabIndex = 4
        Me.cmdReturn.Text = "戻り"
        Me.cmdReturn.UseVisualStyleBackColor = False
        '
        'Option1
        '
        Me.Option1.BackColor = System.Drawing.SystemColors.Control
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.Location = New System.Drawing.Point(359, 357)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(17, 17)
        Me.Option1.TabIndex = 3
        Me.Option1.TabStop = True
        Me.Option1.Text = "Option1"
        Me.Option1.UseVisualStyleBackColor = False
        '
        'Option2
        '
        Me.Option2.BackColor = System.Drawing.SystemColors.Control
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.Location = New System.Drawing.Point(359, 373)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(17, 17)
        Me.Option2.TabIndex = 2
        Me.Option2.TabStop = True
        Me.Option2.Text = "Option2"
        Me.Option2.UseVisualStyleBackColor = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 1
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.ItemHeight = 12
        Me.List1.Location = New System.Drawing.Point(359, 125)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(129, 16)
        Me.List1.TabIndex = 1
        '
        'Text6
        '
        Me.Text6.AcceptsReturn = True
        Me.Text6.BackColor = System.Drawing.SystemColors.Window
        Me.Text6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text6.Location = New System.Drawing.Point(359, 157)
        Me.Text6.MaxLength = 0
        Me.Text6.Name = "Text6"
        Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text6.Size = New System.Drawing.Size(33, 19)
        Me.Text6.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(391, 389)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(73, 17)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "並べ変え"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(328, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(105, 25)
        Me.Label2.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(367, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(41, 25)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "着手No"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(367, 325)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(97, 25)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Label3"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(359, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(105, 17)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Label4"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(359, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(57, 33)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "白番      ○  ﾊﾏ石"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(359, 285)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(57, 33)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "黒番      ●  ﾊﾏ石"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(391, 357)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(65, 9)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "ダメ詰め"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(391, 373)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(65, 9)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "ハマ詰め"
        '
        'Help
        '
        Me.Help.BackColor = System.Drawing.SystemColors.Control
        Me.Help.Cursor = System.Windows.Forms.Cursors.Default
        Me.Help.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Help.Location = New System.Drawing.Point(416, 0)
        Me.Help.Name = "Help"
        Me.Help.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Help.Size = New System.Drawing.Size(57, 17)
        Me.Help.TabIndex = 17
        Me.Help.Text = "ﾍﾙﾌﾟ"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(399, 165)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(17, 17)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "目"
        '
        'Image4
        '
        Me.Image4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image4.Image = CType(resources.GetObject("Image4.Image"), System.Drawing.Image)
        Me.Image4.Location = New System.Drawing.Point(184, 16)
        Me.Image4.Name = "Image4"
        Me.Image4.Size = New System.Drawing.Size(33, 33)
        Me.Image4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image4.TabIndex = 25
        Me.Image4.TabStop = False
        Me.Image4.Visible = False
        '
        'Image6
        '
        Me.Image6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image6.Image = CType(resources.GetObject("Image6.Image"), System.Drawing.Image)
        Me.Image6.Location = New System.Drawing.Point(15, 64)
        Me.Image6.Name = "Image6"
        Me.Image6.Size = New System.Drawing.Size(33, 33)
        Me.Image6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image6.TabIndex = 26
        Me.Image6.TabStop = False
        Me.Image6.Visible = False
        '
        'Taikyoku
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(500, 419)
        Me.Controls.Add(Me.cmdCalc)
        Me.Controls.Add(Me.cmdTimeSet)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.Option3)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.cmdMsg)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.cmdDecEnd)
        Me.Controls.Add(Me.cmdReg)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.Option1)
        Me.Controls.Add(Me.Option2)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.Text6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Help)
        Me.Controls.Add(Me.Label10)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "Taikyoku"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "対局"
        Me.Picture1.ResumeLayout(False)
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
        CType(Me.Image7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
