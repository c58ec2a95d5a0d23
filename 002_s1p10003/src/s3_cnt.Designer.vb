Partial Friend Class s3_cnt
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Public WithEvents ChkAlm As System.Windows.Forms.CheckBox
	Public WithEvents ChkEls As System.Windows.Forms.CheckBox
	Public WithEvents BtnQstp As System.Windows.Forms.Button
	Public WithEvents BtnDstp As System.Windows.Forms.Button
	Public WithEvents BtnMCst As System.Windows.Forms.Button
	Public WithEvents BtnPCst As System.Windows.Forms.Button
	Public WithEvents BtnMAcc As System.Windows.Forms.Button
	Public WithEvents BtnPAcc As System.Windows.Forms.Button
	Public WithEvents OptSvon As System.Windows.Forms.Button
	Public WithEvents TxtRFH As System.Windows.Forms.TextBox
	Public WithEvents LblStatus As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents LblSvon As System.Windows.Forms.Label
	Public WithEvents LblAlm As System.Windows.Forms.Label
	Public WithEvents LblMel As System.Windows.Forms.Label
	Public WithEvents LblPel As System.Windows.Forms.Label
	Public WithEvents LblSpd As System.Windows.Forms.Label
	Public WithEvents LblCtr As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    	Me.components = New System.ComponentModel.Container()
	Me.ChkAlm = New System.Windows.Forms.CheckBox
	Me.ChkEls = New System.Windows.Forms.CheckBox
	Me.CntStsTmr = New System.Windows.Forms.Timer(components)
	Me.BtnQstp = New System.Windows.Forms.Button
	Me.BtnDstp = New System.Windows.Forms.Button
	Me.BtnMCst = New System.Windows.Forms.Button
	Me.BtnPCst = New System.Windows.Forms.Button
	Me.BtnMAcc = New System.Windows.Forms.Button
	Me.BtnPAcc = New System.Windows.Forms.Button
	Me.OptSvon = New System.Windows.Forms.Button
	Me.TxtRFH = New System.Windows.Forms.TextBox
	Me.LblStatus = New System.Windows.Forms.Label
	Me.Label7 = New System.Windows.Forms.Label
	Me.Label5 = New System.Windows.Forms.Label
	Me.Label4 = New System.Windows.Forms.Label
	Me.LblSvon = New System.Windows.Forms.Label
	Me.LblAlm = New System.Windows.Forms.Label
	Me.LblMel = New System.Windows.Forms.Label
	Me.LblPel = New System.Windows.Forms.Label
	Me.LblSpd = New System.Windows.Forms.Label
	Me.LblCtr = New System.Windows.Forms.Label
	Me.Label3 = New System.Windows.Forms.Label
	Me.Label2 = New System.Windows.Forms.Label
	Me.Label1 = New System.Windows.Forms.Label
	Me.SuspendLayout()
	' 
	' ChkAlm
	' 
	Me.ChkAlm.Appearance = System.Windows.Forms.Appearance.Button
	Me.ChkAlm.BackColor = System.Drawing.SystemColors.Control
	Me.ChkAlm.Cursor = System.Windows.Forms.Cursors.Default
	Me.ChkAlm.ForeColor = System.Drawing.SystemColors.ControlText
	Me.ChkAlm.Location = New System.Drawing.Point(104, 200)
	Me.ChkAlm.Name = "ChkAlm"
	Me.ChkAlm.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.ChkAlm.Size = New System.Drawing.Size(19, 19)
	Me.ChkAlm.TabIndex = 22
	Me.ChkAlm.Text = "B"
	Me.ChkAlm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
	' 
	' ChkEls
	' 
	Me.ChkEls.Appearance = System.Windows.Forms.Appearance.Button
	Me.ChkEls.BackColor = System.Drawing.SystemColors.Control
	Me.ChkEls.Cursor = System.Windows.Forms.Cursors.Default
	Me.ChkEls.ForeColor = System.Drawing.SystemColors.ControlText
	Me.ChkEls.Location = New System.Drawing.Point(104, 152)
	Me.ChkEls.Name = "ChkEls"
	Me.ChkEls.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.ChkEls.Size = New System.Drawing.Size(19, 19)
	Me.ChkEls.TabIndex = 21
	Me.ChkEls.Text = "B"
	Me.ChkEls.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
	' 
	' BtnQstp
	' 
	Me.BtnQstp.BackColor = System.Drawing.SystemColors.Control
	Me.BtnQstp.Cursor = System.Windows.Forms.Cursors.Default
	Me.BtnQstp.ForeColor = System.Drawing.SystemColors.ControlText
	Me.BtnQstp.Location = New System.Drawing.Point(216, 136)
	Me.BtnQstp.Name = "BtnQstp"
	Me.BtnQstp.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.BtnQstp.Size = New System.Drawing.Size(129, 20)
	Me.BtnQstp.TabIndex = 19
	Me.BtnQstp.Text = "即停止"
	' 
	' BtnDstp
	' 
	Me.BtnDstp.BackColor = System.Drawing.SystemColors.Control
	Me.BtnDstp.Cursor = System.Windows.Forms.Cursors.Default
	Me.BtnDstp.ForeColor = System.Drawing.SystemColors.ControlText
	Me.BtnDstp.Location = New System.Drawing.Point(216, 112)
	Me.BtnDstp.Name = "BtnDstp"
	Me.BtnDstp.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.BtnDstp.Size = New System.Drawing.Size(129, 20)
	Me.BtnDstp.TabIndex = 18
	Me.BtnDstp.Text = "減速停止"
	' 
	' BtnMCst
	' 
	Me.BtnMCst.BackColor = System.Drawing.SystemColors.Control
	Me.BtnMCst.Cursor = System.Windows.Forms.Cursors.Default
	Me.BtnMCst.ForeColor = System.Drawing.SystemColors.ControlText
	Me.BtnMCst.Location = New System.Drawing.Point(216, 88)
	Me.BtnMCst.Name = "BtnMCst"
	Me.BtnMCst.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.BtnMCst.Size = New System.Drawing.Size(129, 20)
	Me.BtnMCst.TabIndex = 17
	Me.BtnMCst.Text = "-定速連続送り"
	' 
	' BtnPCst
	' 
	Me.BtnPCst.BackColor = System.Drawing.SystemColors.Control
	Me.BtnPCst.Cursor = System.Windows.Forms.Cursors.Default
	Me.BtnPCst.ForeColor = System.Drawing.SystemColors.ControlText
	Me.BtnPCst.Location = New System.Drawing.Point(216, 64)
	Me.BtnPCst.Name = "BtnPCst"
	Me.BtnPCst.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.BtnPCst.Size = New System.Drawing.Size(129, 20)
	Me.BtnPCst.TabIndex = 16
	Me.BtnPCst.Text = "+定速連続送り"
	' 
	' BtnMAcc
	' 
	Me.BtnMAcc.BackColor = System.Drawing.SystemColors.Control
	Me.BtnMAcc.Cursor = System.Windows.Forms.Cursors.Default
	Me.BtnMAcc.ForeColor = System.Drawing.SystemColors.ControlText
	Me.BtnMAcc.Location = New System.Drawing.Point(216, 40)
	Me.BtnMAcc.Name = "BtnMAcc"
	Me.BtnMAcc.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.BtnMAcc.Size = New System.Drawing.Size(129, 20)
	Me.BtnMAcc.TabIndex = 15
	Me.BtnMAcc.Text = "-高速連続送り"
	' 
	' BtnPAcc
	' 
	Me.BtnPAcc.BackColor = System.Drawing.SystemColors.Control
	Me.BtnPAcc.Cursor = System.Windows.Forms.Cursors.Default
	Me.BtnPAcc.ForeColor = System.Drawing.SystemColors.ControlText
	Me.BtnPAcc.Location = New System.Drawing.Point(216, 16)
	Me.BtnPAcc.Name = "BtnPAcc"
	Me.BtnPAcc.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.BtnPAcc.Size = New System.Drawing.Size(129, 20)
	Me.BtnPAcc.TabIndex = 14
	Me.BtnPAcc.Text = "+高速連続送り"
	' 
	' OptSvon
	' 
	Me.OptSvon.BackColor = System.Drawing.SystemColors.Control
	Me.OptSvon.Cursor = System.Windows.Forms.Cursors.Default
	Me.OptSvon.ForeColor = System.Drawing.SystemColors.ControlText
	Me.OptSvon.Location = New System.Drawing.Point(40, 224)
	Me.OptSvon.Name = "OptSvon"
	Me.OptSvon.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.OptSvon.Size = New System.Drawing.Size(49, 19)
	Me.OptSvon.TabIndex = 13
	Me.OptSvon.Text = "SVON"
	' 
	' TxtRFH
	' 
	Me.TxtRFH.AcceptsReturn = True
	Me.TxtRFH.AutoSize = False
	Me.TxtRFH.BackColor = System.Drawing.SystemColors.Window
	Me.TxtRFH.Cursor = System.Windows.Forms.Cursors.IBeam
	Me.TxtRFH.ForeColor = System.Drawing.SystemColors.WindowText
	Me.TxtRFH.Location = New System.Drawing.Point(120, 64)
	Me.TxtRFH.MaxLength = 0
	Me.TxtRFH.Name = "TxtRFH"
	Me.TxtRFH.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.TxtRFH.Size = New System.Drawing.Size(65, 18)
	Me.TxtRFH.TabIndex = 5
	Me.TxtRFH.Text = "Text1"
	' 
	' LblStatus
	' 
	Me.LblStatus.BackColor = System.Drawing.SystemColors.Control
	Me.LblStatus.Cursor = System.Windows.Forms.Cursors.Default
	Me.LblStatus.ForeColor = System.Drawing.SystemColors.ControlText
	Me.LblStatus.Location = New System.Drawing.Point(144, 168)
	Me.LblStatus.Name = "LblStatus"
	Me.LblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.LblStatus.Size = New System.Drawing.Size(201, 81)
	Me.LblStatus.TabIndex = 20
	' 
	' Label7
	' 
	Me.Label7.BackColor = System.Drawing.SystemColors.Control
	Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
	Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label7.Location = New System.Drawing.Point(48, 200)
	Me.Label7.Name = "Label7"
	Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.Label7.Size = New System.Drawing.Size(41, 17)
	Me.Label7.TabIndex = 12
	Me.Label7.Text = "SVALM"
	' 
	' Label5
	' 
	Me.Label5.BackColor = System.Drawing.SystemColors.Control
	Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
	Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label5.Location = New System.Drawing.Point(48, 176)
	Me.Label5.Name = "Label5"
	Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.Label5.Size = New System.Drawing.Size(41, 17)
	Me.Label5.TabIndex = 11
	Me.Label5.Text = "-ELS"
	' 
	' Label4
	' 
	Me.Label4.BackColor = System.Drawing.SystemColors.Control
	Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
	Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label4.Location = New System.Drawing.Point(48, 152)
	Me.Label4.Name = "Label4"
	Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.Label4.Size = New System.Drawing.Size(41, 17)
	Me.Label4.TabIndex = 10
	Me.Label4.Text = "+ELS"
	' 
	' LblSvon
	' 
	Me.LblSvon.BackColor = System.Drawing.SystemColors.Window
	Me.LblSvon.Cursor = System.Windows.Forms.Cursors.Default
	Me.LblSvon.ForeColor = System.Drawing.SystemColors.ControlText
	Me.LblSvon.Location = New System.Drawing.Point(16, 224)
	Me.LblSvon.Name = "LblSvon"
	Me.LblSvon.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.LblSvon.Size = New System.Drawing.Size(17, 17)
	Me.LblSvon.TabIndex = 9
	' 
	' LblAlm
	' 
	Me.LblAlm.BackColor = System.Drawing.SystemColors.Window
	Me.LblAlm.Cursor = System.Windows.Forms.Cursors.Default
	Me.LblAlm.ForeColor = System.Drawing.SystemColors.ControlText
	Me.LblAlm.Location = New System.Drawing.Point(16, 200)
	Me.LblAlm.Name = "LblAlm"
	Me.LblAlm.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.LblAlm.Size = New System.Drawing.Size(17, 17)
	Me.LblAlm.TabIndex = 8
	' 
	' LblMel
	' 
	Me.LblMel.BackColor = System.Drawing.SystemColors.Window
	Me.LblMel.Cursor = System.Windows.Forms.Cursors.Default
	Me.LblMel.ForeColor = System.Drawing.SystemColors.ControlText
	Me.LblMel.Location = New System.Drawing.Point(16, 176)
	Me.LblMel.Name = "LblMel"
	Me.LblMel.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.LblMel.Size = New System.Drawing.Size(17, 17)
	Me.LblMel.TabIndex = 7
	' 
	' LblPel
	' 
	Me.LblPel.BackColor = System.Drawing.SystemColors.Window
	Me.LblPel.Cursor = System.Windows.Forms.Cursors.Default
	Me.LblPel.ForeColor = System.Drawing.SystemColors.ControlText
	Me.LblPel.Location = New System.Drawing.Point(16, 152)
	Me.LblPel.Name = "LblPel"
	Me.LblPel.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.LblPel.Size = New System.Drawing.Size(17, 17)
	Me.LblPel.TabIndex = 6
	' 
	' LblSpd
	' 
	Me.LblSpd.BackColor = System.Drawing.SystemColors.Control
	Me.LblSpd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
	Me.LblSpd.Cursor = System.Windows.Forms.Cursors.Default
	Me.LblSpd.ForeColor = System.Drawing.SystemColors.ControlText
	Me.LblSpd.Location = New System.Drawing.Point(120, 40)
	Me.LblSpd.Name = "LblSpd"
	Me.LblSpd.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.LblSpd.Size = New System.Drawing.Size(65, 17)
	Me.LblSpd.TabIndex = 4
	' 
	' LblCtr
	' 
	Me.LblCtr.BackColor = System.Drawing.SystemColors.Control
	Me.LblCtr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
	Me.LblCtr.Cursor = System.Windows.Forms.Cursors.Default
	Me.LblCtr.ForeColor = System.Drawing.SystemColors.ControlText
	Me.LblCtr.Location = New System.Drawing.Point(120, 16)
	Me.LblCtr.Name = "LblCtr"
	Me.LblCtr.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.LblCtr.Size = New System.Drawing.Size(65, 17)
	Me.LblCtr.TabIndex = 3
	' 
	' Label3
	' 
	Me.Label3.BackColor = System.Drawing.SystemColors.Control
	Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
	Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label3.Location = New System.Drawing.Point(16, 64)
	Me.Label3.Name = "Label3"
	Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.Label3.Size = New System.Drawing.Size(89, 17)
	Me.Label3.TabIndex = 2
	Me.Label3.Text = "動作速度(pps)"
	' 
	' Label2
	' 
	Me.Label2.BackColor = System.Drawing.SystemColors.Control
	Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
	Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label2.Location = New System.Drawing.Point(16, 40)
	Me.Label2.Name = "Label2"
	Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.Label2.Size = New System.Drawing.Size(89, 17)
	Me.Label2.TabIndex = 1
	Me.Label2.Text = "指令速度(pps)"
	' 
	' Label1
	' 
	Me.Label1.BackColor = System.Drawing.SystemColors.Control
	Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
	Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label1.Location = New System.Drawing.Point(16, 16)
	Me.Label1.Name = "Label1"
	Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.Label1.Size = New System.Drawing.Size(97, 17)
	Me.Label1.TabIndex = 0
	Me.Label1.Text = "指令位置(pulse)"
	' 
	' s3_cnt
	' 
	Me.AutoScaleBaseSize = New System.Drawing.Size(6, 12)
	Me.BackColor = System.Drawing.SystemColors.Control
	Me.ClientSize = New System.Drawing.Size(359, 260)
	Me.Controls.Add(ChkAlm)
	Me.Controls.Add(ChkEls)
	Me.Controls.Add(BtnQstp)
	Me.Controls.Add(BtnDstp)
	Me.Controls.Add(BtnMCst)
	Me.Controls.Add(BtnPCst)
	Me.Controls.Add(BtnMAcc)
	Me.Controls.Add(BtnPAcc)
	Me.Controls.Add(OptSvon)
	Me.Controls.Add(TxtRFH)
	Me.Controls.Add(LblStatus)
	Me.Controls.Add(Label7)
	Me.Controls.Add(Label5)
	Me.Controls.Add(Label4)
	Me.Controls.Add(LblSvon)
	Me.Controls.Add(LblAlm)
	Me.Controls.Add(LblMel)
	Me.Controls.Add(LblPel)
	Me.Controls.Add(LblSpd)
	Me.Controls.Add(LblCtr)
	Me.Controls.Add(Label3)
	Me.Controls.Add(Label2)
	Me.Controls.Add(Label1)
	Me.Cursor = System.Windows.Forms.Cursors.Default
	Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
	Me.Location = New System.Drawing.Point(4, 23)
	Me.Name = "s3_cnt"
	Me.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.ResumeLayout(False)
    	
    End Sub
    Private WithEvents CntStsTmr As System.Windows.Forms.Timer
End Class
