Partial Class s0_menu
#Region "Windows フォーム デザイナで生成されたコード "
	Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents OprMode5 As System.Windows.Forms.RadioButton
    Public WithEvents OprMode4 As System.Windows.Forms.RadioButton
    Public WithEvents OprMode3 As System.Windows.Forms.RadioButton
    Public WithEvents OprMode2 As System.Windows.Forms.RadioButton
    Public WithEvents OprMode1 As System.Windows.Forms.RadioButton
    Public WithEvents OprMode As System.Windows.Forms.RadioButton
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.OprMode5 = New System.Windows.Forms.RadioButton()
        Me.OprMode4 = New System.Windows.Forms.RadioButton()
        Me.OprMode3 = New System.Windows.Forms.RadioButton()
        Me.OprMode2 = New System.Windows.Forms.RadioButton()
        Me.OprMode1 = New System.Windows.Forms.RadioButton()
        Me.OprMode = New System.Windows.Forms.RadioButton()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.AddRange(New System.Windows.Forms.Control() {Me.OprMode5, Me.OprMode4, Me.OprMode3, Me.OprMode2, Me.OprMode1})
        Me.Frame1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(313, 153)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "動作選択"
        '
        'OprMode5
        '
        Me.OprMode5.BackColor = System.Drawing.SystemColors.Control
        Me.OprMode5.Cursor = System.Windows.Forms.Cursors.Default
        Me.OprMode5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OprMode5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OprMode5.Location = New System.Drawing.Point(32, 120)
        Me.OprMode5.Name = "OprMode5"
        Me.OprMode5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OprMode5.Size = New System.Drawing.Size(201, 17)
        Me.OprMode5.TabIndex = 5
        Me.OprMode5.Text = "複数軸動作"
        '
        'OprMode4
        '
        Me.OprMode4.BackColor = System.Drawing.SystemColors.Control
        Me.OprMode4.Cursor = System.Windows.Forms.Cursors.Default
        Me.OprMode4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OprMode4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OprMode4.Location = New System.Drawing.Point(32, 96)
        Me.OprMode4.Name = "OprMode4"
        Me.OprMode4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OprMode4.Size = New System.Drawing.Size(201, 17)
        Me.OprMode4.TabIndex = 4
        Me.OprMode4.Text = "位置決め動作"
        '
        'OprMode3
        '
        Me.OprMode3.BackColor = System.Drawing.SystemColors.Control
        Me.OprMode3.Cursor = System.Windows.Forms.Cursors.Default
        Me.OprMode3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OprMode3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OprMode3.Location = New System.Drawing.Point(32, 72)
        Me.OprMode3.Name = "OprMode3"
        Me.OprMode3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OprMode3.Size = New System.Drawing.Size(201, 17)
        Me.OprMode3.TabIndex = 3
        Me.OprMode3.Text = "連続送り動作"
        '
        'OprMode2
        '
        Me.OprMode2.BackColor = System.Drawing.SystemColors.Control
        Me.OprMode2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OprMode2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OprMode2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OprMode2.Location = New System.Drawing.Point(32, 48)
        Me.OprMode2.Name = "OprMode2"
        Me.OprMode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OprMode2.Size = New System.Drawing.Size(201, 17)
        Me.OprMode2.TabIndex = 2
        Me.OprMode2.Text = "原点復帰動作"
        '
        'OprMode1
        '
        Me.OprMode1.BackColor = System.Drawing.SystemColors.Control
        Me.OprMode1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OprMode1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OprMode1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OprMode1.Location = New System.Drawing.Point(32, 24)
        Me.OprMode1.Name = "OprMode1"
        Me.OprMode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OprMode1.Size = New System.Drawing.Size(201, 17)
        Me.OprMode1.TabIndex = 1
        Me.OprMode1.Text = "デバイスオープン/クローズ"
        '
        'OprMode
        '
        Me.OprMode.Name = "OprMode"
        Me.OprMode.TabIndex = 0
        '
        's0_menu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(330, 166)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Frame1})
        Me.Name = "s0_menu"
        Me.Text = "[WELLAREL] motion module sample"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
