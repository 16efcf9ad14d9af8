<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Kifunyuryoku
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer '注意: 以降のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Teisei As System.Windows.Forms.Button
    Public WithEvents Option3 As System.Windows.Forms.RadioButton
    Public WithEvents Option2 As System.Windows.Forms.RadioButton
    Public WithEvents Option1 As System.Windows.Forms.RadioButton
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Modori As System.Windows.Forms.Button
    Public WithEvents Saigen As System.Windows.Forms.Button
    Public WithEvents Tourokubt As System.Windows.Forms.Button
    Public WithEvents Image5 As System.Windows.Forms.PictureBox
    Public WithEvents Image4 As System.Windows.Forms.PictureBox
    Public WithEvents Image3 As System.Windows.Forms.PictureBox
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents Image1_0 As System.Windows.Forms.PictureBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Image1 As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	'注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'変更するには、Windows フォーム デザイナを使用してください。  
	'コード エディタを使用して変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kifunyuryoku))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Teisei = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Option3 = New System.Windows.Forms.RadioButton
        Me.Option2 = New System.Windows.Forms.RadioButton
        Me.Option1 = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Modori = New System.Windows.Forms.Button
        Me.Saigen = New System.Windows.Forms.Button
        Me.Tourokubt = New System.Windows.Forms.Button
        Me.Image5 = New System.Windows.Forms.PictureBox
        Me.Image4 = New System.Windows.Forms.PictureBox
        Me.Image3 = New System.Windows.Forms.PictureBox
        Me.Image2 = New System.Windows.Forms.PictureBox
        Me.Image1_0 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Image1 = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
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
        Me.HDisp = New System.Windows.Forms.Label
        Me.Frame1.SuspendLayout()
        CType(Me.Image5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1_0, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.SuspendLayout()
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.SystemColors.Window
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.Location = New System.Drawing.Point(416, 120)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(33, 19)
        Me.Text3.TabIndex = 14
        Me.Text3.Text = "Text3"
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(416, 72)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(33, 19)
        Me.Text2.TabIndex = 13
        Me.Text2.Text = "Text2"
        '
        'Teisei
        '
        Me.Teisei.BackColor = System.Drawing.SystemColors.Control
        Me.Teisei.Cursor = System.Windows.Forms.Cursors.Default
        Me.Teisei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Teisei.Location = New System.Drawing.Point(360, 168)
        Me.Teisei.Name = "Teisei"
        Me.Teisei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Teisei.Size = New System.Drawing.Size(73, 25)
        Me.Teisei.TabIndex = 12
        Me.Teisei.Text = "訂正"
        Me.Teisei.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Option3)
        Me.Frame1.Controls.Add(Me.Option2)
        Me.Frame1.Controls.Add(Me.Option1)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(360, 278)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(89, 123)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "入力ﾓｰﾄﾞ"
        '
        'Option3
        '
        Me.Option3.BackColor = System.Drawing.SystemColors.Control
        Me.Option3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option3.Location = New System.Drawing.Point(8, 96)
        Me.Option3.Name = "Option3"
        Me.Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option3.Size = New System.Drawing.Size(17, 12)
        Me.Option3.TabIndex = 8
        Me.Option3.TabStop = True
        Me.Option3.Text = "Option3"
        Me.Option3.UseVisualStyleBackColor = False
        '
        'Option2
        '
        Me.Option2.BackColor = System.Drawing.SystemColors.Control
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.Location = New System.Drawing.Point(8, 72)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(17, 12)
        Me.Option2.TabIndex = 7
        Me.Option2.TabStop = True
        Me.Option2.Text = "Option2"
        Me.Option2.UseVisualStyleBackColor = False
        '
        'Option1
        '
        Me.Option1.BackColor = System.Drawing.SystemColors.Control
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.Location = New System.Drawing.Point(8, 32)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(17, 25)
        Me.Option1.TabIndex = 6
        Me.Option1.TabStop = True
        Me.Option1.Text = "Option1"
        Me.Option1.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(32, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(49, 17)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "白 入力"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(32, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(49, 17)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "黒 入力"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(34, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(49, 33)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "交互入力"
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(416, 24)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(33, 19)
        Me.Text1.TabIndex = 4
        Me.Text1.Text = "Text1"
        '
        'Modori
        '
        Me.Modori.BackColor = System.Drawing.SystemColors.Control
        Me.Modori.Cursor = System.Windows.Forms.Cursors.Default
        Me.Modori.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Modori.Location = New System.Drawing.Point(232, 376)
        Me.Modori.Name = "Modori"
        Me.Modori.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Modori.Size = New System.Drawing.Size(81, 25)
        Me.Modori.TabIndex = 3
        Me.Modori.Text = "戻り"
        Me.Modori.UseVisualStyleBackColor = False
        '
        'Saigen
        '
        Me.Saigen.BackColor = System.Drawing.SystemColors.Control
        Me.Saigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.Saigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Saigen.Location = New System.Drawing.Point(136, 376)
        Me.Saigen.Name = "Saigen"
        Me.Saigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Saigen.Size = New System.Drawing.Size(73, 25)
        Me.Saigen.TabIndex = 2
        Me.Saigen.Text = "再現"
        Me.Saigen.UseVisualStyleBackColor = False
        '
        'Tourokubt
        '
        Me.Tourokubt.BackColor = System.Drawing.SystemColors.Control
        Me.Tourokubt.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tourokubt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Tourokubt.Location = New System.Drawing.Point(40, 376)
        Me.Tourokubt.Name = "Tourokubt"
        Me.Tourokubt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tourokubt.Size = New System.Drawing.Size(73, 25)
        Me.Tourokubt.TabIndex = 1
        Me.Tourokubt.Text = "登録"
        Me.Tourokubt.UseVisualStyleBackColor = False
        '
        'Image5
        '
        Me.Image5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image5.Image = CType(resources.GetObject("Image5.Image"), System.Drawing.Image)
        Me.Image5.Location = New System.Drawing.Point(243, 16)
        Me.Image5.Name = "Image5"
        Me.Image5.Size = New System.Drawing.Size(33, 33)
        Me.Image5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image5.TabIndex = 0
        Me.Image5.TabStop = False
        Me.Image5.Visible = False
        '
        'Image4
        '
        Me.Image4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image4.Image = CType(resources.GetObject("Image4.Image"), System.Drawing.Image)
        Me.Image4.Location = New System.Drawing.Point(193, 16)
        Me.Image4.Name = "Image4"
        Me.Image4.Size = New System.Drawing.Size(33, 33)
        Me.Image4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image4.TabIndex = 1
        Me.Image4.TabStop = False
        Me.Image4.Visible = False
        '
        'Image3
        '
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Location = New System.Drawing.Point(142, 16)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(33, 33)
        Me.Image3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image3.TabIndex = 2
        Me.Image3.TabStop = False
        Me.Image3.Visible = False
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(93, 16)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(33, 33)
        Me.Image2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image2.TabIndex = 3
        Me.Image2.TabStop = False
        Me.Image2.Visible = False
        '
        'Image1_0
        '
        Me.Image1_0.Cursor = System.Windows.Forms.Cursors.Default
        Image1.SetIndex(Me.Image1_0, CType(0, Short))
        Me.Image1_0.Location = New System.Drawing.Point(38, 16)
        Me.Image1_0.MaximumSize = New System.Drawing.Size(33, 33)
        Me.Image1_0.Name = "Image1_0"
        Me.Image1_0.Size = New System.Drawing.Size(33, 33)
        Me.Image1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1_0.TabIndex = 4
        Me.Image1_0.TabStop = False
        Me.Image1_0.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(354, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(47, 17)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "黒取石"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label2.Location = New System.Drawing.Point(352, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "白取石"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(352, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(41, 25)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "着手No"
        '
        'Panel1
        '
        Me.Panel1.AllowDrop = True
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
        Me.Panel1.Controls.Add(Me.Image1_0)
        Me.Panel1.Controls.Add(Me.Image5)
        Me.Panel1.Controls.Add(Me.Image2)
        Me.Panel1.Controls.Add(Me.Image3)
        Me.Panel1.Controls.Add(Me.Image4)
        Me.Panel1.Location = New System.Drawing.Point(24, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(323, 342)
        Me.Panel1.TabIndex = 19
        '
        'Image20
        '
        Me.Image20.Image = CType(resources.GetObject("Image20.Image"), System.Drawing.Image)
        Me.Image20.Location = New System.Drawing.Point(243, 205)
        Me.Image20.Name = "Image20"
        Me.Image20.Size = New System.Drawing.Size(33, 33)
        Me.Image20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image20.TabIndex = 14
        Me.Image20.TabStop = False
        Me.Image20.Visible = False
        '
        'Image19
        '
        Me.Image19.Image = CType(resources.GetObject("Image19.Image"), System.Drawing.Image)
        Me.Image19.Location = New System.Drawing.Point(193, 205)
        Me.Image19.Name = "Image19"
        Me.Image19.Size = New System.Drawing.Size(33, 33)
        Me.Image19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image19.TabIndex = 13
        Me.Image19.TabStop = False
        Me.Image19.Visible = False
        '
        'Image18
        '
        Me.Image18.Image = CType(resources.GetObject("Image18.Image"), System.Drawing.Image)
        Me.Image18.Location = New System.Drawing.Point(142, 205)
        Me.Image18.Name = "Image18"
        Me.Image18.Size = New System.Drawing.Size(33, 33)
        Me.Image18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image18.TabIndex = 12
        Me.Image18.TabStop = False
        Me.Image18.Visible = False
        '
        'Image17
        '
        Me.Image17.Image = CType(resources.GetObject("Image17.Image"), System.Drawing.Image)
        Me.Image17.Location = New System.Drawing.Point(95, 205)
        Me.Image17.Name = "Image17"
        Me.Image17.Size = New System.Drawing.Size(33, 33)
        Me.Image17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image17.TabIndex = 11
        Me.Image17.TabStop = False
        Me.Image17.Visible = False
        '
        'Image16
        '
        Me.Image16.Image = CType(resources.GetObject("Image16.Image"), System.Drawing.Image)
        Me.Image16.Location = New System.Drawing.Point(38, 205)
        Me.Image16.Name = "Image16"
        Me.Image16.Size = New System.Drawing.Size(33, 33)
        Me.Image16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image16.TabIndex = 10
        Me.Image16.TabStop = False
        Me.Image16.Visible = False
        '
        'Image15
        '
        Me.Image15.Image = CType(resources.GetObject("Image15.Image"), System.Drawing.Image)
        Me.Image15.Location = New System.Drawing.Point(243, 128)
        Me.Image15.Name = "Image15"
        Me.Image15.Size = New System.Drawing.Size(33, 33)
        Me.Image15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image15.TabIndex = 9
        Me.Image15.TabStop = False
        Me.Image15.Visible = False
        '
        'Image14
        '
        Me.Image14.Image = CType(resources.GetObject("Image14.Image"), System.Drawing.Image)
        Me.Image14.Location = New System.Drawing.Point(193, 128)
        Me.Image14.Name = "Image14"
        Me.Image14.Size = New System.Drawing.Size(33, 33)
        Me.Image14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image14.TabIndex = 8
        Me.Image14.TabStop = False
        Me.Image14.Visible = False
        '
        'Image13
        '
        Me.Image13.Image = CType(resources.GetObject("Image13.Image"), System.Drawing.Image)
        Me.Image13.Location = New System.Drawing.Point(142, 128)
        Me.Image13.Name = "Image13"
        Me.Image13.Size = New System.Drawing.Size(33, 33)
        Me.Image13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image13.TabIndex = 7
        Me.Image13.TabStop = False
        Me.Image13.Visible = False
        '
        'Image12
        '
        Me.Image12.Image = CType(resources.GetObject("Image12.Image"), System.Drawing.Image)
        Me.Image12.Location = New System.Drawing.Point(95, 128)
        Me.Image12.Name = "Image12"
        Me.Image12.Size = New System.Drawing.Size(33, 33)
        Me.Image12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image12.TabIndex = 6
        Me.Image12.TabStop = False
        Me.Image12.Visible = False
        '
        'Image11
        '
        Me.Image11.Image = CType(resources.GetObject("Image11.Image"), System.Drawing.Image)
        Me.Image11.Location = New System.Drawing.Point(38, 128)
        Me.Image11.Name = "Image11"
        Me.Image11.Size = New System.Drawing.Size(33, 33)
        Me.Image11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Image11.TabIndex = 5
        Me.Image11.TabStop = False
        Me.Image11.Visible = False
        '
        'HDisp
        '
        Me.HDisp.AutoSize = True
        Me.HDisp.Location = New System.Drawing.Point(398, 4)
        Me.HDisp.Name = "HDisp"
        Me.HDisp.Size = New System.Drawing.Size(30, 12)
        Me.HDisp.TabIndex = 20
        Me.HDisp.Text = "ﾍﾙﾌﾟ"
        '
        'Kifunyuryoku
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(455, 419)
        Me.Controls.Add(Me.HDisp)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Teisei)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Modori)
        Me.Controls.Add(Me.Saigen)
        Me.Controls.Add(Me.Tourokubt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(11, 49)
        Me.Name = "Kifunyuryoku"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "棋譜入力"
        Me.Frame1.ResumeLayout(False)
        CType(Me.Image5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1_0, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents HDisp As System.Windows.Forms.Label
    Friend WithEvents Image14 As System.Windows.Forms.PictureBox
    Friend WithEvents Image13 As System.Windows.Forms.PictureBox
    Friend WithEvents Image12 As System.Windows.Forms.PictureBox
    Friend WithEvents Image11 As System.Windows.Forms.PictureBox
    Friend WithEvents Image18 As System.Windows.Forms.PictureBox
    Friend WithEvents Image17 As System.Windows.Forms.PictureBox
    Friend WithEvents Image16 As System.Windows.Forms.PictureBox
    Friend WithEvents Image15 As System.Windows.Forms.PictureBox
    Public WithEvents Image19 As System.Windows.Forms.PictureBox
    Friend WithEvents Image20 As System.Windows.Forms.PictureBox
#End Region
End Class
