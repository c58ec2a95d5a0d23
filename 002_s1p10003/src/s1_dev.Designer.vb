Partial Friend Class s1_dev
#Region "Windows フォーム デザイナで生成されたコード "
	'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
	Public WithEvents BtnDevCls As System.Windows.Forms.Button
	Public WithEvents BtnDevOpn As System.Windows.Forms.Button
	Public WithEvents CmbAdr As System.Windows.Forms.ComboBox
	Public WithEvents BtnDevInf As System.Windows.Forms.Button
	Public WithEvents LblHndl As System.Windows.Forms.Label
	Public WithEvents LblDev As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.BtnDevCls = New System.Windows.Forms.Button
		Me.BtnDevOpn = New System.Windows.Forms.Button
		Me.CmbAdr = New System.Windows.Forms.ComboBox
		Me.BtnDevInf = New System.Windows.Forms.Button
		Me.LblHndl = New System.Windows.Forms.Label
		Me.LblDev = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.BtnDevCls.BackColor = System.Drawing.SystemColors.Control
		Me.BtnDevCls.Cursor = System.Windows.Forms.Cursors.Default
		Me.BtnDevCls.Enabled = False
		Me.BtnDevCls.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.BtnDevCls.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BtnDevCls.Location = New System.Drawing.Point(224, 56)
		Me.BtnDevCls.Name = "BtnDevCls"
		Me.BtnDevCls.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BtnDevCls.Size = New System.Drawing.Size(137, 25)
		Me.BtnDevCls.TabIndex = 3
		Me.BtnDevCls.Text = "デバイスクローズ"
		Me.BtnDevOpn.BackColor = System.Drawing.SystemColors.Control
		Me.BtnDevOpn.Cursor = System.Windows.Forms.Cursors.Default
		Me.BtnDevOpn.Enabled = False
		Me.BtnDevOpn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.BtnDevOpn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BtnDevOpn.Location = New System.Drawing.Point(224, 16)
		Me.BtnDevOpn.Name = "BtnDevOpn"
		Me.BtnDevOpn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BtnDevOpn.Size = New System.Drawing.Size(137, 25)
		Me.BtnDevOpn.TabIndex = 2
		Me.BtnDevOpn.Text = "デバイスオープン"
		Me.CmbAdr.BackColor = System.Drawing.SystemColors.Window
		Me.CmbAdr.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmbAdr.Enabled = False
		Me.CmbAdr.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.CmbAdr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CmbAdr.Location = New System.Drawing.Point(16, 56)
		Me.CmbAdr.Name = "CmbAdr"
		Me.CmbAdr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmbAdr.Size = New System.Drawing.Size(145, 20)
		Me.CmbAdr.TabIndex = 1
		Me.BtnDevInf.BackColor = System.Drawing.SystemColors.Control
		Me.BtnDevInf.Cursor = System.Windows.Forms.Cursors.Default
		Me.BtnDevInf.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.BtnDevInf.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BtnDevInf.Location = New System.Drawing.Point(16, 16)
		Me.BtnDevInf.Name = "BtnDevInf"
		Me.BtnDevInf.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BtnDevInf.Size = New System.Drawing.Size(153, 25)
		Me.BtnDevInf.TabIndex = 0
		Me.BtnDevInf.Text = "デバイス情報取得"
		Me.LblHndl.BackColor = System.Drawing.SystemColors.Control
		Me.LblHndl.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblHndl.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LblHndl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblHndl.Location = New System.Drawing.Point(16, 96)
		Me.LblHndl.Name = "LblHndl"
		Me.LblHndl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblHndl.Size = New System.Drawing.Size(345, 25)
		Me.LblHndl.TabIndex = 5
		Me.LblDev.BackColor = System.Drawing.SystemColors.Control
		Me.LblDev.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblDev.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LblDev.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblDev.Location = New System.Drawing.Point(16, 136)
		Me.LblDev.Name = "LblDev"
		Me.LblDev.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblDev.Size = New System.Drawing.Size(345, 105)
		Me.LblDev.TabIndex = 4
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 12)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(378, 251)
		Me.Controls.Add(BtnDevCls)
		Me.Controls.Add(BtnDevOpn)
		Me.Controls.Add(CmbAdr)
		Me.Controls.Add(BtnDevInf)
		Me.Controls.Add(LblHndl)
		Me.Controls.Add(LblDev)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "s1_dev"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
