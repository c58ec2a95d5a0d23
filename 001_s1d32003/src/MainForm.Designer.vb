Partial Class MainForm
#Region "Windows フォーム デザイナで生成されたコード "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub
	
	Private components As System.ComponentModel.IContainer
	Public WithEvents Label22 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents CmbMid As System.Windows.Forms.ComboBox
	Public WithEvents CmbAdr As System.Windows.Forms.ComboBox
	Public WithEvents BtnSysta As System.Windows.Forms.Button
	Public WithEvents BtnCysta As System.Windows.Forms.Button
	Public WithEvents BtnCystp As System.Windows.Forms.Button
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents LblInfo As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents BtnLOut0 As System.Windows.Forms.Button
	Public WithEvents BtnLOut1 As System.Windows.Forms.Button
	Public WithEvents BtnLOut2 As System.Windows.Forms.Button
	Public WithEvents BtnLOut3 As System.Windows.Forms.Button
	Public WithEvents BtnLOut4 As System.Windows.Forms.Button
	Public WithEvents BtnLOut5 As System.Windows.Forms.Button
	Public WithEvents BtnLOut6 As System.Windows.Forms.Button
	Public WithEvents BtnLOut7 As System.Windows.Forms.Button
	Public WithEvents BtnLOut8 As System.Windows.Forms.Button
	Public WithEvents BtnLOut9 As System.Windows.Forms.Button
	Public WithEvents BtnLOut10 As System.Windows.Forms.Button
	Public WithEvents BtnLOut11 As System.Windows.Forms.Button
	Public WithEvents BtnLOut12 As System.Windows.Forms.Button
	Public WithEvents BtnLOut13 As System.Windows.Forms.Button
	Public WithEvents BtnLOut14 As System.Windows.Forms.Button
	Public WithEvents BtnLOut15 As System.Windows.Forms.Button
	Public WithEvents BtnLOut As System.Windows.Forms.Button
	Public WithEvents BtnMOut3 As System.Windows.Forms.Button
	Public WithEvents BtnMOut2 As System.Windows.Forms.Button
	Public WithEvents BtnMOut1 As System.Windows.Forms.Button
	Public WithEvents BtnMOut0 As System.Windows.Forms.Button
	Public WithEvents BtnMOut As System.Windows.Forms.Button
	Public WithEvents LblMIn7 As System.Windows.Forms.Label
	Public WithEvents LblMIn6 As System.Windows.Forms.Label
	Public WithEvents LblMIn5 As System.Windows.Forms.Label
	Public WithEvents LblMIn4 As System.Windows.Forms.Label
	Public WithEvents LblMIn0 As System.Windows.Forms.Label
	Public WithEvents LblMIn1 As System.Windows.Forms.Label
	Public WithEvents LblMIn2 As System.Windows.Forms.Label
	Public WithEvents LblMIn3 As System.Windows.Forms.Label
	Public WithEvents LblLIn0 As System.Windows.Forms.Label
	Public WithEvents LblLIn1 As System.Windows.Forms.Label
	Public WithEvents LblLIn2 As System.Windows.Forms.Label
	Public WithEvents LblLIn3 As System.Windows.Forms.Label
	Public WithEvents LblLIn5 As System.Windows.Forms.Label
	Public WithEvents LblLIn4 As System.Windows.Forms.Label
	Public WithEvents LblLIn6 As System.Windows.Forms.Label
	Public WithEvents LblLIn7 As System.Windows.Forms.Label
	Public WithEvents LblLIn8 As System.Windows.Forms.Label
	Public WithEvents LblLIn9 As System.Windows.Forms.Label
	Public WithEvents LblLIn10 As System.Windows.Forms.Label
	Public WithEvents LblLIn11 As System.Windows.Forms.Label
	Public WithEvents LblLIn12 As System.Windows.Forms.Label
	Public WithEvents LblLIn13 As System.Windows.Forms.Label
	Public WithEvents LblLIn14 As System.Windows.Forms.Label
	Public WithEvents LblLIn15 As System.Windows.Forms.Label
	Private WithEvents ReadTmr As System.Windows.Forms.Timer
	
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.BtnMOut3 = New System.Windows.Forms.Button
        Me.BtnMOut2 = New System.Windows.Forms.Button
        Me.BtnMOut1 = New System.Windows.Forms.Button
        Me.BtnMOut0 = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbMid = New System.Windows.Forms.ComboBox
        Me.CmbAdr = New System.Windows.Forms.ComboBox
        Me.BtnSysta = New System.Windows.Forms.Button
        Me.BtnCysta = New System.Windows.Forms.Button
        Me.BtnCystp = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.LblMIn7 = New System.Windows.Forms.Label
        Me.LblMIn6 = New System.Windows.Forms.Label
        Me.LblMIn5 = New System.Windows.Forms.Label
        Me.LblMIn4 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.LblMIn0 = New System.Windows.Forms.Label
        Me.LblMIn1 = New System.Windows.Forms.Label
        Me.LblMIn2 = New System.Windows.Forms.Label
        Me.LblMIn3 = New System.Windows.Forms.Label
        Me.BtnLOut0 = New System.Windows.Forms.Button
        Me.BtnLOut1 = New System.Windows.Forms.Button
        Me.BtnLOut2 = New System.Windows.Forms.Button
        Me.BtnLOut3 = New System.Windows.Forms.Button
        Me.BtnLOut4 = New System.Windows.Forms.Button
        Me.BtnLOut5 = New System.Windows.Forms.Button
        Me.BtnLOut6 = New System.Windows.Forms.Button
        Me.BtnLOut7 = New System.Windows.Forms.Button
        Me.BtnLOut8 = New System.Windows.Forms.Button
        Me.BtnLOut9 = New System.Windows.Forms.Button
        Me.BtnLOut10 = New System.Windows.Forms.Button
        Me.BtnLOut11 = New System.Windows.Forms.Button
        Me.BtnLOut12 = New System.Windows.Forms.Button
        Me.BtnLOut13 = New System.Windows.Forms.Button
        Me.BtnLOut14 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.LblInfo = New System.Windows.Forms.Label
        Me.LblLIn0 = New System.Windows.Forms.Label
        Me.LblLIn1 = New System.Windows.Forms.Label
        Me.LblLIn2 = New System.Windows.Forms.Label
        Me.LblLIn3 = New System.Windows.Forms.Label
        Me.LblLIn5 = New System.Windows.Forms.Label
        Me.LblLIn4 = New System.Windows.Forms.Label
        Me.LblLIn6 = New System.Windows.Forms.Label
        Me.LblLIn7 = New System.Windows.Forms.Label
        Me.LblLIn8 = New System.Windows.Forms.Label
        Me.LblLIn9 = New System.Windows.Forms.Label
        Me.LblLIn10 = New System.Windows.Forms.Label
        Me.LblLIn11 = New System.Windows.Forms.Label
        Me.LblLIn12 = New System.Windows.Forms.Label
        Me.LblLIn13 = New System.Windows.Forms.Label
        Me.LblLIn14 = New System.Windows.Forms.Label
        Me.LblLIn15 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.BtnLOut15 = New System.Windows.Forms.Button
        Me.ReadTmr = New System.Windows.Forms.Timer(Me.components)
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.BtnMOut3)
        Me.Frame2.Controls.Add(Me.BtnMOut2)
        Me.Frame2.Controls.Add(Me.BtnMOut1)
        Me.Frame2.Controls.Add(Me.BtnMOut0)
        Me.Frame2.Controls.Add(Me.Label22)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(384, 8)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(97, 73)
        Me.Frame2.TabIndex = 63
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "ﾏｽﾀｰ汎用出力"
        '
        'BtnMOut3
        '
        Me.BtnMOut3.BackColor = System.Drawing.SystemColors.Control
        Me.BtnMOut3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnMOut3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnMOut3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnMOut3.Location = New System.Drawing.Point(16, 40)
        Me.BtnMOut3.Name = "BtnMOut3"
        Me.BtnMOut3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnMOut3.Size = New System.Drawing.Size(16, 16)
        Me.BtnMOut3.TabIndex = 3
        '
        'BtnMOut2
        '
        Me.BtnMOut2.BackColor = System.Drawing.SystemColors.Control
        Me.BtnMOut2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnMOut2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnMOut2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnMOut2.Location = New System.Drawing.Point(32, 40)
        Me.BtnMOut2.Name = "BtnMOut2"
        Me.BtnMOut2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnMOut2.Size = New System.Drawing.Size(16, 16)
        Me.BtnMOut2.TabIndex = 2
        '
        'BtnMOut1
        '
        Me.BtnMOut1.BackColor = System.Drawing.SystemColors.Control
        Me.BtnMOut1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnMOut1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnMOut1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnMOut1.Location = New System.Drawing.Point(48, 40)
        Me.BtnMOut1.Name = "BtnMOut1"
        Me.BtnMOut1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnMOut1.Size = New System.Drawing.Size(16, 16)
        Me.BtnMOut1.TabIndex = 1
        '
        'BtnMOut0
        '
        Me.BtnMOut0.BackColor = System.Drawing.SystemColors.Control
        Me.BtnMOut0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnMOut0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnMOut0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnMOut0.Location = New System.Drawing.Point(64, 40)
        Me.BtnMOut0.Name = "BtnMOut0"
        Me.BtnMOut0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnMOut0.Size = New System.Drawing.Size(16, 16)
        Me.BtnMOut0.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(16, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(9, 13)
        Me.Label22.TabIndex = 69
        Me.Label22.Text = "4"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(72, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(9, 13)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "1"
        '
        'CmbMid
        '
        Me.CmbMid.BackColor = System.Drawing.SystemColors.Window
        Me.CmbMid.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbMid.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbMid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbMid.Location = New System.Drawing.Point(120, 32)
        Me.CmbMid.Name = "CmbMid"
        Me.CmbMid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbMid.Size = New System.Drawing.Size(41, 20)
        Me.CmbMid.TabIndex = 60
        '
        'CmbAdr
        '
        Me.CmbAdr.BackColor = System.Drawing.SystemColors.Window
        Me.CmbAdr.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbAdr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbAdr.Location = New System.Drawing.Point(8, 32)
        Me.CmbAdr.Name = "CmbAdr"
        Me.CmbAdr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbAdr.Size = New System.Drawing.Size(104, 20)
        Me.CmbAdr.TabIndex = 59
        '
        'BtnSysta
        '
        Me.BtnSysta.BackColor = System.Drawing.SystemColors.Control
        Me.BtnSysta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnSysta.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSysta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnSysta.Location = New System.Drawing.Point(168, 16)
        Me.BtnSysta.Name = "BtnSysta"
        Me.BtnSysta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnSysta.Size = New System.Drawing.Size(105, 20)
        Me.BtnSysta.TabIndex = 25
        Me.BtnSysta.Text = "ｼｽﾃﾑ通信開始"
        '
        'BtnCysta
        '
        Me.BtnCysta.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCysta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnCysta.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnCysta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCysta.Location = New System.Drawing.Point(168, 40)
        Me.BtnCysta.Name = "BtnCysta"
        Me.BtnCysta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnCysta.Size = New System.Drawing.Size(105, 20)
        Me.BtnCysta.TabIndex = 24
        Me.BtnCysta.Text = "ｻｲｸﾘｯｸ通信開始"
        '
        'BtnCystp
        '
        Me.BtnCystp.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCystp.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnCystp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnCystp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCystp.Location = New System.Drawing.Point(168, 64)
        Me.BtnCystp.Name = "BtnCystp"
        Me.BtnCystp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnCystp.Size = New System.Drawing.Size(105, 20)
        Me.BtnCystp.TabIndex = 23
        Me.BtnCystp.Text = "ｻｲｸﾘｯｸ通信停止"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label24)
        Me.Frame1.Controls.Add(Me.Label23)
        Me.Frame1.Controls.Add(Me.LblMIn7)
        Me.Frame1.Controls.Add(Me.LblMIn6)
        Me.Frame1.Controls.Add(Me.LblMIn5)
        Me.Frame1.Controls.Add(Me.LblMIn4)
        Me.Frame1.Controls.Add(Me.Label20)
        Me.Frame1.Controls.Add(Me.Label21)
        Me.Frame1.Controls.Add(Me.LblMIn0)
        Me.Frame1.Controls.Add(Me.LblMIn1)
        Me.Frame1.Controls.Add(Me.LblMIn2)
        Me.Frame1.Controls.Add(Me.LblMIn3)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(280, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(97, 113)
        Me.Frame1.TabIndex = 16
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "ﾏｽﾀｰ汎用入力"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(16, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(9, 13)
        Me.Label24.TabIndex = 75
        Me.Label24.Text = "8"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(72, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(9, 13)
        Me.Label23.TabIndex = 74
        Me.Label23.Text = "5"
        '
        'LblMIn7
        '
        Me.LblMIn7.BackColor = System.Drawing.Color.White
        Me.LblMIn7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMIn7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMIn7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMIn7.Location = New System.Drawing.Point(16, 40)
        Me.LblMIn7.Name = "LblMIn7"
        Me.LblMIn7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMIn7.Size = New System.Drawing.Size(15, 15)
        Me.LblMIn7.TabIndex = 7
        '
        'LblMIn6
        '
        Me.LblMIn6.BackColor = System.Drawing.Color.White
        Me.LblMIn6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMIn6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMIn6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMIn6.Location = New System.Drawing.Point(32, 40)
        Me.LblMIn6.Name = "LblMIn6"
        Me.LblMIn6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMIn6.Size = New System.Drawing.Size(15, 15)
        Me.LblMIn6.TabIndex = 6
        '
        'LblMIn5
        '
        Me.LblMIn5.BackColor = System.Drawing.Color.White
        Me.LblMIn5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMIn5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMIn5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMIn5.Location = New System.Drawing.Point(48, 40)
        Me.LblMIn5.Name = "LblMIn5"
        Me.LblMIn5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMIn5.Size = New System.Drawing.Size(15, 15)
        Me.LblMIn5.TabIndex = 5
        '
        'LblMIn4
        '
        Me.LblMIn4.BackColor = System.Drawing.Color.White
        Me.LblMIn4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMIn4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMIn4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMIn4.Location = New System.Drawing.Point(64, 40)
        Me.LblMIn4.Name = "LblMIn4"
        Me.LblMIn4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMIn4.Size = New System.Drawing.Size(15, 15)
        Me.LblMIn4.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(72, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(9, 13)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "1"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(16, 64)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(9, 13)
        Me.Label21.TabIndex = 21
        Me.Label21.Text = "4"
        '
        'LblMIn0
        '
        Me.LblMIn0.BackColor = System.Drawing.Color.White
        Me.LblMIn0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMIn0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMIn0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMIn0.Location = New System.Drawing.Point(64, 80)
        Me.LblMIn0.Name = "LblMIn0"
        Me.LblMIn0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMIn0.Size = New System.Drawing.Size(15, 15)
        Me.LblMIn0.TabIndex = 0
        '
        'LblMIn1
        '
        Me.LblMIn1.BackColor = System.Drawing.Color.White
        Me.LblMIn1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMIn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMIn1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMIn1.Location = New System.Drawing.Point(48, 80)
        Me.LblMIn1.Name = "LblMIn1"
        Me.LblMIn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMIn1.Size = New System.Drawing.Size(15, 15)
        Me.LblMIn1.TabIndex = 1
        '
        'LblMIn2
        '
        Me.LblMIn2.BackColor = System.Drawing.Color.White
        Me.LblMIn2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMIn2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMIn2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMIn2.Location = New System.Drawing.Point(32, 80)
        Me.LblMIn2.Name = "LblMIn2"
        Me.LblMIn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMIn2.Size = New System.Drawing.Size(15, 15)
        Me.LblMIn2.TabIndex = 2
        '
        'LblMIn3
        '
        Me.LblMIn3.BackColor = System.Drawing.Color.White
        Me.LblMIn3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMIn3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMIn3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMIn3.Location = New System.Drawing.Point(16, 80)
        Me.LblMIn3.Name = "LblMIn3"
        Me.LblMIn3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMIn3.Size = New System.Drawing.Size(15, 15)
        Me.LblMIn3.TabIndex = 3
        '
        'BtnLOut0
        '
        Me.BtnLOut0.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut0.Location = New System.Drawing.Point(344, 272)
        Me.BtnLOut0.Name = "BtnLOut0"
        Me.BtnLOut0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut0.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut0.TabIndex = 0
        '
        'BtnLOut1
        '
        Me.BtnLOut1.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut1.Location = New System.Drawing.Point(328, 272)
        Me.BtnLOut1.Name = "BtnLOut1"
        Me.BtnLOut1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut1.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut1.TabIndex = 1
        '
        'BtnLOut2
        '
        Me.BtnLOut2.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut2.Location = New System.Drawing.Point(312, 272)
        Me.BtnLOut2.Name = "BtnLOut2"
        Me.BtnLOut2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut2.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut2.TabIndex = 2
        '
        'BtnLOut3
        '
        Me.BtnLOut3.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut3.Location = New System.Drawing.Point(296, 272)
        Me.BtnLOut3.Name = "BtnLOut3"
        Me.BtnLOut3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut3.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut3.TabIndex = 3
        '
        'BtnLOut4
        '
        Me.BtnLOut4.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut4.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut4.Location = New System.Drawing.Point(264, 272)
        Me.BtnLOut4.Name = "BtnLOut4"
        Me.BtnLOut4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut4.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut4.TabIndex = 4
        '
        'BtnLOut5
        '
        Me.BtnLOut5.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut5.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut5.Location = New System.Drawing.Point(248, 272)
        Me.BtnLOut5.Name = "BtnLOut5"
        Me.BtnLOut5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut5.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut5.TabIndex = 5
        '
        'BtnLOut6
        '
        Me.BtnLOut6.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut6.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut6.Location = New System.Drawing.Point(232, 272)
        Me.BtnLOut6.Name = "BtnLOut6"
        Me.BtnLOut6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut6.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut6.TabIndex = 6
        '
        'BtnLOut7
        '
        Me.BtnLOut7.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut7.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut7.Location = New System.Drawing.Point(216, 272)
        Me.BtnLOut7.Name = "BtnLOut7"
        Me.BtnLOut7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut7.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut7.TabIndex = 7
        '
        'BtnLOut8
        '
        Me.BtnLOut8.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut8.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut8.Location = New System.Drawing.Point(344, 232)
        Me.BtnLOut8.Name = "BtnLOut8"
        Me.BtnLOut8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut8.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut8.TabIndex = 8
        '
        'BtnLOut9
        '
        Me.BtnLOut9.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut9.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut9.Location = New System.Drawing.Point(328, 232)
        Me.BtnLOut9.Name = "BtnLOut9"
        Me.BtnLOut9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut9.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut9.TabIndex = 9
        '
        'BtnLOut10
        '
        Me.BtnLOut10.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut10.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut10.Location = New System.Drawing.Point(312, 232)
        Me.BtnLOut10.Name = "BtnLOut10"
        Me.BtnLOut10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut10.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut10.TabIndex = 10
        '
        'BtnLOut11
        '
        Me.BtnLOut11.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut11.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut11.Location = New System.Drawing.Point(296, 232)
        Me.BtnLOut11.Name = "BtnLOut11"
        Me.BtnLOut11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut11.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut11.TabIndex = 11
        '
        'BtnLOut12
        '
        Me.BtnLOut12.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut12.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut12.Location = New System.Drawing.Point(264, 232)
        Me.BtnLOut12.Name = "BtnLOut12"
        Me.BtnLOut12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut12.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut12.TabIndex = 12
        '
        'BtnLOut13
        '
        Me.BtnLOut13.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut13.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut13.Location = New System.Drawing.Point(248, 232)
        Me.BtnLOut13.Name = "BtnLOut13"
        Me.BtnLOut13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut13.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut13.TabIndex = 13
        '
        'BtnLOut14
        '
        Me.BtnLOut14.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut14.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut14.Location = New System.Drawing.Point(232, 232)
        Me.BtnLOut14.Name = "BtnLOut14"
        Me.BtnLOut14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut14.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut14.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(104, 17)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "BrdAddress(Hex)"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(128, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(33, 17)
        Me.Label3.TabIndex = 61
        Me.Label3.Text = "M ID"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(352, 256)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(9, 13)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "1"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(296, 256)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(9, 13)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "4"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(272, 256)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(9, 13)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "5"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(216, 256)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(9, 13)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "8"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(352, 136)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(9, 13)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "9"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(264, 136)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(17, 13)
        Me.Label18.TabIndex = 53
        Me.Label18.Text = "13"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(216, 136)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(17, 13)
        Me.Label19.TabIndex = 52
        Me.Label19.Text = "16"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(216, 176)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(9, 13)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "8"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(352, 176)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(9, 13)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "1"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(296, 176)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(9, 13)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "4"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(272, 176)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(9, 13)
        Me.Label14.TabIndex = 48
        Me.Label14.Text = "5"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(352, 216)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(9, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "9"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(296, 216)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(17, 13)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "12"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(264, 216)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(17, 13)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "13"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(216, 216)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(17, 13)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "16"
        '
        'LblInfo
        '
        Me.LblInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LblInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblInfo.Location = New System.Drawing.Point(8, 128)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblInfo.Size = New System.Drawing.Size(185, 161)
        Me.LblInfo.TabIndex = 43
        '
        'LblLIn0
        '
        Me.LblLIn0.BackColor = System.Drawing.Color.White
        Me.LblLIn0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn0.Location = New System.Drawing.Point(344, 192)
        Me.LblLIn0.Name = "LblLIn0"
        Me.LblLIn0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn0.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn0.TabIndex = 0
        '
        'LblLIn1
        '
        Me.LblLIn1.BackColor = System.Drawing.Color.White
        Me.LblLIn1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn1.Location = New System.Drawing.Point(328, 192)
        Me.LblLIn1.Name = "LblLIn1"
        Me.LblLIn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn1.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn1.TabIndex = 1
        '
        'LblLIn2
        '
        Me.LblLIn2.BackColor = System.Drawing.Color.White
        Me.LblLIn2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn2.Location = New System.Drawing.Point(312, 192)
        Me.LblLIn2.Name = "LblLIn2"
        Me.LblLIn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn2.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn2.TabIndex = 2
        '
        'LblLIn3
        '
        Me.LblLIn3.BackColor = System.Drawing.Color.White
        Me.LblLIn3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn3.Location = New System.Drawing.Point(296, 192)
        Me.LblLIn3.Name = "LblLIn3"
        Me.LblLIn3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn3.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn3.TabIndex = 3
        '
        'LblLIn5
        '
        Me.LblLIn5.BackColor = System.Drawing.Color.White
        Me.LblLIn5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn5.Location = New System.Drawing.Point(248, 192)
        Me.LblLIn5.Name = "LblLIn5"
        Me.LblLIn5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn5.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn5.TabIndex = 5
        '
        'LblLIn4
        '
        Me.LblLIn4.BackColor = System.Drawing.Color.White
        Me.LblLIn4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn4.Location = New System.Drawing.Point(264, 192)
        Me.LblLIn4.Name = "LblLIn4"
        Me.LblLIn4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn4.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn4.TabIndex = 4
        '
        'LblLIn6
        '
        Me.LblLIn6.BackColor = System.Drawing.Color.White
        Me.LblLIn6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn6.Location = New System.Drawing.Point(232, 192)
        Me.LblLIn6.Name = "LblLIn6"
        Me.LblLIn6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn6.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn6.TabIndex = 6
        '
        'LblLIn7
        '
        Me.LblLIn7.BackColor = System.Drawing.Color.White
        Me.LblLIn7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn7.Location = New System.Drawing.Point(216, 192)
        Me.LblLIn7.Name = "LblLIn7"
        Me.LblLIn7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn7.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn7.TabIndex = 7
        '
        'LblLIn8
        '
        Me.LblLIn8.BackColor = System.Drawing.Color.White
        Me.LblLIn8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn8.Location = New System.Drawing.Point(344, 152)
        Me.LblLIn8.Name = "LblLIn8"
        Me.LblLIn8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn8.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn8.TabIndex = 8
        '
        'LblLIn9
        '
        Me.LblLIn9.BackColor = System.Drawing.Color.White
        Me.LblLIn9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn9.Location = New System.Drawing.Point(328, 152)
        Me.LblLIn9.Name = "LblLIn9"
        Me.LblLIn9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn9.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn9.TabIndex = 9
        '
        'LblLIn10
        '
        Me.LblLIn10.BackColor = System.Drawing.Color.White
        Me.LblLIn10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn10.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn10.Location = New System.Drawing.Point(312, 152)
        Me.LblLIn10.Name = "LblLIn10"
        Me.LblLIn10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn10.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn10.TabIndex = 10
        '
        'LblLIn11
        '
        Me.LblLIn11.BackColor = System.Drawing.Color.White
        Me.LblLIn11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn11.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn11.Location = New System.Drawing.Point(296, 152)
        Me.LblLIn11.Name = "LblLIn11"
        Me.LblLIn11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn11.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn11.TabIndex = 11
        '
        'LblLIn12
        '
        Me.LblLIn12.BackColor = System.Drawing.Color.White
        Me.LblLIn12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn12.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn12.Location = New System.Drawing.Point(264, 152)
        Me.LblLIn12.Name = "LblLIn12"
        Me.LblLIn12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn12.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn12.TabIndex = 12
        '
        'LblLIn13
        '
        Me.LblLIn13.BackColor = System.Drawing.Color.White
        Me.LblLIn13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn13.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn13.Location = New System.Drawing.Point(248, 152)
        Me.LblLIn13.Name = "LblLIn13"
        Me.LblLIn13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn13.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn13.TabIndex = 13
        '
        'LblLIn14
        '
        Me.LblLIn14.BackColor = System.Drawing.Color.White
        Me.LblLIn14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn14.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn14.Location = New System.Drawing.Point(232, 152)
        Me.LblLIn14.Name = "LblLIn14"
        Me.LblLIn14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn14.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn14.TabIndex = 14
        '
        'LblLIn15
        '
        Me.LblLIn15.BackColor = System.Drawing.Color.White
        Me.LblLIn15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLIn15.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLIn15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLIn15.Location = New System.Drawing.Point(216, 152)
        Me.LblLIn15.Name = "LblLIn15"
        Me.LblLIn15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLIn15.Size = New System.Drawing.Size(15, 15)
        Me.LblLIn15.TabIndex = 15
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(296, 136)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(17, 13)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "12"
        '
        'BtnLOut15
        '
        Me.BtnLOut15.BackColor = System.Drawing.SystemColors.Control
        Me.BtnLOut15.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnLOut15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLOut15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnLOut15.Location = New System.Drawing.Point(216, 232)
        Me.BtnLOut15.Name = "BtnLOut15"
        Me.BtnLOut15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnLOut15.Size = New System.Drawing.Size(16, 16)
        Me.BtnLOut15.TabIndex = 15
        '
        'ReadTmr
        '
        '
        'MainForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 12)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(488, 302)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.CmbMid)
        Me.Controls.Add(Me.CmbAdr)
        Me.Controls.Add(Me.BtnSysta)
        Me.Controls.Add(Me.BtnCysta)
        Me.Controls.Add(Me.BtnCystp)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.BtnLOut0)
        Me.Controls.Add(Me.BtnLOut1)
        Me.Controls.Add(Me.BtnLOut2)
        Me.Controls.Add(Me.BtnLOut3)
        Me.Controls.Add(Me.BtnLOut4)
        Me.Controls.Add(Me.BtnLOut5)
        Me.Controls.Add(Me.BtnLOut6)
        Me.Controls.Add(Me.BtnLOut7)
        Me.Controls.Add(Me.BtnLOut8)
        Me.Controls.Add(Me.BtnLOut9)
        Me.Controls.Add(Me.BtnLOut10)
        Me.Controls.Add(Me.BtnLOut11)
        Me.Controls.Add(Me.BtnLOut12)
        Me.Controls.Add(Me.BtnLOut13)
        Me.Controls.Add(Me.BtnLOut14)
        Me.Controls.Add(Me.BtnLOut15)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.LblLIn0)
        Me.Controls.Add(Me.LblLIn1)
        Me.Controls.Add(Me.LblLIn2)
        Me.Controls.Add(Me.LblLIn3)
        Me.Controls.Add(Me.LblLIn5)
        Me.Controls.Add(Me.LblLIn4)
        Me.Controls.Add(Me.LblLIn6)
        Me.Controls.Add(Me.LblLIn7)
        Me.Controls.Add(Me.LblLIn8)
        Me.Controls.Add(Me.LblLIn9)
        Me.Controls.Add(Me.LblLIn10)
        Me.Controls.Add(Me.LblLIn11)
        Me.Controls.Add(Me.LblLIn12)
        Me.Controls.Add(Me.LblLIn13)
        Me.Controls.Add(Me.LblLIn14)
        Me.Controls.Add(Me.LblLIn15)
        Me.Controls.Add(Me.Label17)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "MainForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "[WELLAREL] HMG-DIOﾓｼﾞｭｰﾙｻﾝﾌﾟﾙ"
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
