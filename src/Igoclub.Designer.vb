<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Igoclub
#Region "コンポーネント デザイナでサポートされているコード "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Tsumego As System.Windows.Forms.Button
	Public WithEvents Zyouseki As System.Windows.Forms.Button
	Public WithEvents Taikyoku As System.Windows.Forms.Button
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents ESTART As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Igoclub))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Tsumego = New System.Windows.Forms.Button()
        Me.Zyouseki = New System.Windows.Forms.Button()
        Me.Taikyoku = New System.Windows.Forms.Button()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ESTART = New System.Windows.Forms.Button()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tsumego
        '
        Me.Tsumego.BackColor = System.Drawing.SystemColors.Control
        Me.Tsumego.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tsumego.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Tsumego.Location = New System.Drawing.Point(280, 280)
        Me.Tsumego.Name = "Tsumego"
        Me.Tsumego.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tsumego.Size = New System.Drawing.Size(129, 33)
        Me.Tsumego.TabIndex = 3
        Me.Tsumego.Text = "詰碁"
        Me.Tsumego.UseVisualStyleBackColor = False
        '
        'Zyouseki
        '
        Me.Zyouseki.BackColor = System.Drawing.SystemColors.Control
        Me.Zyouseki.Cursor = System.Windows.Forms.Cursors.Default
        Me.Zyouseki.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Zyouseki.Location = New System.Drawing.Point(144, 280)
        Me.Zyouseki.Name = "Zyouseki"
        Me.Zyouseki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Zyouseki.Size = New System.Drawing.Size(129, 33)
        Me.Zyouseki.TabIndex = 2
        Me.Zyouseki.Text = "定石"
        Me.Zyouseki.UseVisualStyleBackColor = False
        '
        'Taikyoku
        '
        Me.Taikyoku.BackColor = System.Drawing.SystemColors.Control
        Me.Taikyoku.Cursor = System.Windows.Forms.Cursors.Default
        Me.Taikyoku.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Taikyoku.Location = New System.Drawing.Point(32, 280)
        Me.Taikyoku.Name = "Taikyoku"
        Me.Taikyoku.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Taikyoku.Size = New System.Drawing.Size(105, 33)
        Me.Taikyoku.TabIndex = 1
        Me.Taikyoku.Text = "囲碁対局"
        Me.Taikyoku.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.Location = New System.Drawing.Point(32, 88)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(369, 185)
        Me.Picture1.TabIndex = 0
        Me.Picture1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(255, 255, 128)
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ 明朝", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(136, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(153, 41)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "囲碁サロン"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ESTART
        '
        Me.ESTART.Location = New System.Drawing.Point(144, 329)
        Me.ESTART.Name = "ESTART"
        Me.ESTART.Size = New System.Drawing.Size(264, 31)
        Me.ESTART.TabIndex = 5
        Me.ESTART.Text = "ESTARTアプリ　インストール"
        Me.ESTART.UseVisualStyleBackColor = True
        Me.ESTART.Visible = False
        '
        'Igoclub
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(426, 373)
        Me.Controls.Add(Me.ESTART)
        Me.Controls.Add(Me.Tsumego)
        Me.Controls.Add(Me.Zyouseki)
        Me.Controls.Add(Me.Taikyoku)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "Igoclub"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "囲碁サロン"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
#End Region 
End Class
