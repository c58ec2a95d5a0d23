Partial Class s2_org
#Region "Windows フォーム デザイナで生成されたコード "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ChkEz = New System.Windows.Forms.CheckBox
		Me.ChkAlm = New System.Windows.Forms.CheckBox
		Me.ChkOls = New System.Windows.Forms.CheckBox
		Me.ChkEls = New System.Windows.Forms.CheckBox
		Me.OrgStsTmr = New System.Windows.Forms.Timer(components)
		Me.OptSvon = New System.Windows.Forms.Button
		Me.BtnStp = New System.Windows.Forms.Button
		Me.BtnOrg2 = New System.Windows.Forms.Button
		Me.BtnOrg1 = New System.Windows.Forms.Button
		Me.BtnOrg0 = New System.Windows.Forms.Button
		Me.TxtRFH = New System.Windows.Forms.TextBox
		Me.LblStatus = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.LblSvon = New System.Windows.Forms.Label
		Me.LblEz = New System.Windows.Forms.Label
		Me.LblAlm = New System.Windows.Forms.Label
		Me.LblOls = New System.Windows.Forms.Label
		Me.LblMel = New System.Windows.Forms.Label
		Me.LblPel = New System.Windows.Forms.Label
		Me.LblSpd = New System.Windows.Forms.Label
		Me.LblCtr = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'ChkEz
		'
		Me.ChkEz.Appearance = System.Windows.Forms.Appearance.Button
		Me.ChkEz.BackColor = System.Drawing.SystemColors.Control
		Me.ChkEz.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkEz.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.ChkEz.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkEz.Location = New System.Drawing.Point(104, 192)
		Me.ChkEz.Name = "ChkEz"
		Me.ChkEz.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkEz.Size = New System.Drawing.Size(20, 20)
		Me.ChkEz.TabIndex = 26
		Me.ChkEz.Text = "B"
		Me.ChkEz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'ChkAlm
		'
		Me.ChkAlm.Appearance = System.Windows.Forms.Appearance.Button
		Me.ChkAlm.BackColor = System.Drawing.SystemColors.Control
		Me.ChkAlm.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkAlm.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.ChkAlm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkAlm.Location = New System.Drawing.Point(104, 170)
		Me.ChkAlm.Name = "ChkAlm"
		Me.ChkAlm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkAlm.Size = New System.Drawing.Size(20, 20)
		Me.ChkAlm.TabIndex = 25
		Me.ChkAlm.Text = "B"
		Me.ChkAlm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'ChkOls
		'
		Me.ChkOls.Appearance = System.Windows.Forms.Appearance.Button
		Me.ChkOls.BackColor = System.Drawing.SystemColors.Control
		Me.ChkOls.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkOls.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.ChkOls.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkOls.Location = New System.Drawing.Point(104, 136)
		Me.ChkOls.Name = "ChkOls"
		Me.ChkOls.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkOls.Size = New System.Drawing.Size(20, 20)
		Me.ChkOls.TabIndex = 24
		Me.ChkOls.Text = "B"
		Me.ChkOls.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'ChkEls
		'
		Me.ChkEls.Appearance = System.Windows.Forms.Appearance.Button
		Me.ChkEls.BackColor = System.Drawing.SystemColors.Control
		Me.ChkEls.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkEls.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.ChkEls.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkEls.Location = New System.Drawing.Point(104, 96)
		Me.ChkEls.Name = "ChkEls"
		Me.ChkEls.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkEls.Size = New System.Drawing.Size(20, 20)
		Me.ChkEls.TabIndex = 23
		Me.ChkEls.Text = "B"
		Me.ChkEls.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'OptSvon
		'
		Me.OptSvon.BackColor = System.Drawing.SystemColors.Control
		Me.OptSvon.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptSvon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.OptSvon.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptSvon.Location = New System.Drawing.Point(40, 214)
		Me.OptSvon.Name = "OptSvon"
		Me.OptSvon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptSvon.Size = New System.Drawing.Size(49, 20)
		Me.OptSvon.TabIndex = 21
		Me.OptSvon.Text = "SVON"
		'
		'BtnStp
		'
		Me.BtnStp.BackColor = System.Drawing.SystemColors.Control
		Me.BtnStp.Cursor = System.Windows.Forms.Cursors.Default
		Me.BtnStp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.BtnStp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BtnStp.Location = New System.Drawing.Point(216, 80)
		Me.BtnStp.Name = "BtnStp"
		Me.BtnStp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BtnStp.Size = New System.Drawing.Size(129, 20)
		Me.BtnStp.TabIndex = 9
		Me.BtnStp.Text = "停止"
		'
		'BtnOrg2
		'
		Me.BtnOrg2.BackColor = System.Drawing.SystemColors.Control
		Me.BtnOrg2.Cursor = System.Windows.Forms.Cursors.Default
		Me.BtnOrg2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.BtnOrg2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BtnOrg2.Location = New System.Drawing.Point(216, 56)
		Me.BtnOrg2.Name = "BtnOrg2"
		Me.BtnOrg2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BtnOrg2.Size = New System.Drawing.Size(129, 20)
		Me.BtnOrg2.TabIndex = 8
		Me.BtnOrg2.Text = "ELS兼用原点復帰"
		'
		'BtnOrg1
		'
		Me.BtnOrg1.BackColor = System.Drawing.SystemColors.Control
		Me.BtnOrg1.Cursor = System.Windows.Forms.Cursors.Default
		Me.BtnOrg1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.BtnOrg1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BtnOrg1.Location = New System.Drawing.Point(216, 32)
		Me.BtnOrg1.Name = "BtnOrg1"
		Me.BtnOrg1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BtnOrg1.Size = New System.Drawing.Size(129, 20)
		Me.BtnOrg1.TabIndex = 7
		Me.BtnOrg1.Text = "OLS+Z相原点復帰"
		'
		'BtnOrg0
		'
		Me.BtnOrg0.BackColor = System.Drawing.SystemColors.Control
		Me.BtnOrg0.Cursor = System.Windows.Forms.Cursors.Default
		Me.BtnOrg0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.BtnOrg0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BtnOrg0.Location = New System.Drawing.Point(216, 8)
		Me.BtnOrg0.Name = "BtnOrg0"
		Me.BtnOrg0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BtnOrg0.Size = New System.Drawing.Size(129, 20)
		Me.BtnOrg0.TabIndex = 6
		Me.BtnOrg0.Text = "OLS検出原点復帰"
		'
		'TxtRFH
		'
		Me.TxtRFH.AcceptsReturn = True
		Me.TxtRFH.AutoSize = False
		Me.TxtRFH.BackColor = System.Drawing.SystemColors.Window
		Me.TxtRFH.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtRFH.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TxtRFH.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtRFH.Location = New System.Drawing.Point(120, 59)
		Me.TxtRFH.MaxLength = 0
		Me.TxtRFH.Name = "TxtRFH"
		Me.TxtRFH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtRFH.Size = New System.Drawing.Size(65, 17)
		Me.TxtRFH.TabIndex = 5
		Me.TxtRFH.Text = "Text1"
		'
		'LblStatus
		'
		Me.LblStatus.BackColor = System.Drawing.SystemColors.Control
		Me.LblStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblStatus.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LblStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblStatus.Location = New System.Drawing.Point(144, 136)
		Me.LblStatus.Name = "LblStatus"
		Me.LblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblStatus.Size = New System.Drawing.Size(201, 96)
		Me.LblStatus.TabIndex = 22
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(48, 192)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(41, 16)
		Me.Label8.TabIndex = 20
		Me.Label8.Text = "  Z"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(48, 170)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(41, 16)
		Me.Label7.TabIndex = 19
		Me.Label7.Text = "SVALM"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(48, 148)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(41, 15)
		Me.Label6.TabIndex = 18
		Me.Label6.Text = " OLS"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(48, 126)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(41, 15)
		Me.Label5.TabIndex = 17
		Me.Label5.Text = "-ELS"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(48, 103)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(41, 16)
		Me.Label4.TabIndex = 16
		Me.Label4.Text = "+ELS"
		'
		'LblSvon
		'
		Me.LblSvon.BackColor = System.Drawing.SystemColors.Window
		Me.LblSvon.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblSvon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LblSvon.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblSvon.Location = New System.Drawing.Point(16, 214)
		Me.LblSvon.Name = "LblSvon"
		Me.LblSvon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblSvon.Size = New System.Drawing.Size(17, 16)
		Me.LblSvon.TabIndex = 15
		'
		'LblEz
		'
		Me.LblEz.BackColor = System.Drawing.SystemColors.Window
		Me.LblEz.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEz.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LblEz.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblEz.Location = New System.Drawing.Point(16, 192)
		Me.LblEz.Name = "LblEz"
		Me.LblEz.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEz.Size = New System.Drawing.Size(17, 16)
		Me.LblEz.TabIndex = 14
		'
		'LblAlm
		'
		Me.LblAlm.BackColor = System.Drawing.SystemColors.Window
		Me.LblAlm.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblAlm.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LblAlm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblAlm.Location = New System.Drawing.Point(16, 170)
		Me.LblAlm.Name = "LblAlm"
		Me.LblAlm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblAlm.Size = New System.Drawing.Size(17, 16)
		Me.LblAlm.TabIndex = 13
		'
		'LblOls
		'
		Me.LblOls.BackColor = System.Drawing.SystemColors.Window
		Me.LblOls.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblOls.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LblOls.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblOls.Location = New System.Drawing.Point(16, 148)
		Me.LblOls.Name = "LblOls"
		Me.LblOls.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblOls.Size = New System.Drawing.Size(17, 15)
		Me.LblOls.TabIndex = 12
		'
		'LblMel
		'
		Me.LblMel.BackColor = System.Drawing.SystemColors.Window
		Me.LblMel.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblMel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LblMel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblMel.Location = New System.Drawing.Point(16, 126)
		Me.LblMel.Name = "LblMel"
		Me.LblMel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblMel.Size = New System.Drawing.Size(17, 15)
		Me.LblMel.TabIndex = 11
		'
		'LblPel
		'
		Me.LblPel.BackColor = System.Drawing.SystemColors.Window
		Me.LblPel.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LblPel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPel.Location = New System.Drawing.Point(16, 103)
		Me.LblPel.Name = "LblPel"
		Me.LblPel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPel.Size = New System.Drawing.Size(17, 16)
		Me.LblPel.TabIndex = 10
		'
		'LblSpd
		'
		Me.LblSpd.BackColor = System.Drawing.SystemColors.Control
		Me.LblSpd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LblSpd.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblSpd.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LblSpd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblSpd.Location = New System.Drawing.Point(120, 37)
		Me.LblSpd.Name = "LblSpd"
		Me.LblSpd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblSpd.Size = New System.Drawing.Size(65, 16)
		Me.LblSpd.TabIndex = 4
		'
		'LblCtr
		'
		Me.LblCtr.BackColor = System.Drawing.SystemColors.Control
		Me.LblCtr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LblCtr.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblCtr.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LblCtr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblCtr.Location = New System.Drawing.Point(120, 15)
		Me.LblCtr.Name = "LblCtr"
		Me.LblCtr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblCtr.Size = New System.Drawing.Size(65, 15)
		Me.LblCtr.TabIndex = 3
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(16, 59)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(89, 16)
		Me.Label3.TabIndex = 2
		Me.Label3.Text = "動作速度(pps)"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(16, 37)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(89, 16)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "指令速度(pps)"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(16, 15)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(97, 15)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "指令位置(pulse)"
		'
		's2_org
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 12)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(359, 240)
		Me.Controls.Add(ChkEz)
		Me.Controls.Add(ChkAlm)
		Me.Controls.Add(ChkOls)
		Me.Controls.Add(ChkEls)
		Me.Controls.Add(OptSvon)
		Me.Controls.Add(BtnStp)
		Me.Controls.Add(BtnOrg2)
		Me.Controls.Add(BtnOrg1)
		Me.Controls.Add(BtnOrg0)
		Me.Controls.Add(TxtRFH)
		Me.Controls.Add(LblStatus)
		Me.Controls.Add(Label8)
		Me.Controls.Add(Label7)
		Me.Controls.Add(Label6)
		Me.Controls.Add(Label5)
		Me.Controls.Add(Label4)
		Me.Controls.Add(LblSvon)
		Me.Controls.Add(LblEz)
		Me.Controls.Add(LblAlm)
		Me.Controls.Add(LblOls)
		Me.Controls.Add(LblMel)
		Me.Controls.Add(LblPel)
		Me.Controls.Add(LblSpd)
		Me.Controls.Add(LblCtr)
		Me.Controls.Add(Label3)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "s2_org"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ResumeLayout(False)

	End Sub
	Private components As System.ComponentModel.IContainer
	Private WithEvents OrgStsTmr As System.Windows.Forms.Timer
	Public WithEvents BtnOrg2 As System.Windows.Forms.Button
	Public WithEvents BtnOrg1 As System.Windows.Forms.Button
	Public WithEvents BtnOrg0 As System.Windows.Forms.Button
	Public WithEvents ChkEz As System.Windows.Forms.CheckBox
	Public WithEvents ChkAlm As System.Windows.Forms.CheckBox
	Public WithEvents ChkOls As System.Windows.Forms.CheckBox
	Public WithEvents ChkEls As System.Windows.Forms.CheckBox
	Public WithEvents OptSvon As System.Windows.Forms.Button
	Public WithEvents BtnStp As System.Windows.Forms.Button
	Public WithEvents TxtRFH As System.Windows.Forms.TextBox
	Public WithEvents LblStatus As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents LblSvon As System.Windows.Forms.Label
	Public WithEvents LblEz As System.Windows.Forms.Label
	Public WithEvents LblAlm As System.Windows.Forms.Label
	Public WithEvents LblOls As System.Windows.Forms.Label
	Public WithEvents LblMel As System.Windows.Forms.Label
	Public WithEvents LblPel As System.Windows.Forms.Label
	Public WithEvents LblSpd As System.Windows.Forms.Label
	Public WithEvents LblCtr As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
#End Region 
End Class
