Partial Class s5_mlt
#Region "Windows フォーム デザイナで生成されたコード "
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'この呼び出しは Windows フォーム デザイナで必要です。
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
    Public WithEvents BtnStop As System.Windows.Forms.Button
    Public WithEvents BtnStart As System.Windows.Forms.Button
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents FraMid2 As System.Windows.Forms.GroupBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents FraMid1 As System.Windows.Forms.GroupBox
    Private WithEvents MltStsTmr As System.Windows.Forms.Timer
    Public WithEvents LblCtr1 As System.Windows.Forms.Label
    Public WithEvents LblCtr0 As System.Windows.Forms.Label
    Public WithEvents LblSpd1 As System.Windows.Forms.Label
    Public WithEvents LblSpd0 As System.Windows.Forms.Label
    Public WithEvents TxtRMV1 As System.Windows.Forms.TextBox
    Public WithEvents TxtRMV0 As System.Windows.Forms.TextBox
    Public WithEvents TxtRFH1 As System.Windows.Forms.TextBox
    Public WithEvents TxtRFH0 As System.Windows.Forms.TextBox
    Public WithEvents BtnClr1 As System.Windows.Forms.Button
    Public WithEvents BtnClr0 As System.Windows.Forms.Button
    Public WithEvents LblStatus1 As System.Windows.Forms.Label
    Public WithEvents LblStatus0 As System.Windows.Forms.Label
    Public WithEvents ChkEls1 As System.Windows.Forms.CheckBox
    Public WithEvents ChkEls0 As System.Windows.Forms.CheckBox
    Public WithEvents ChkAlm1 As System.Windows.Forms.CheckBox
    Public WithEvents ChkAlm0 As System.Windows.Forms.CheckBox
    Public WithEvents OptSvon1 As System.Windows.Forms.Button
    Public WithEvents OptSvon0 As System.Windows.Forms.Button
    Public WithEvents LblPel1 As System.Windows.Forms.Label
    Public WithEvents LblPel0 As System.Windows.Forms.Label
    Public WithEvents LblSvon1 As System.Windows.Forms.Label
    Public WithEvents LblSvon0 As System.Windows.Forms.Label
    Public WithEvents LblAlm1 As System.Windows.Forms.Label
    Public WithEvents LblAlm0 As System.Windows.Forms.Label
    Public WithEvents LblMel1 As System.Windows.Forms.Label
    Public WithEvents LblMel0 As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MltStsTmr = New System.Windows.Forms.Timer(components)
        Me.BtnStop = New System.Windows.Forms.Button
        Me.BtnStart = New System.Windows.Forms.Button
        Me.FraMid2 = New System.Windows.Forms.GroupBox
        Me.BtnClr1 = New System.Windows.Forms.Button
        Me.OptSvon1 = New System.Windows.Forms.Button
        Me.ChkAlm1 = New System.Windows.Forms.CheckBox
        Me.ChkEls1 = New System.Windows.Forms.CheckBox
        Me.TxtRFH1 = New System.Windows.Forms.TextBox
        Me.TxtRMV1 = New System.Windows.Forms.TextBox
        Me.LblSpd1 = New System.Windows.Forms.Label
        Me.LblCtr1 = New System.Windows.Forms.Label
        Me.LblSvon1 = New System.Windows.Forms.Label
        Me.LblAlm1 = New System.Windows.Forms.Label
        Me.LblMel1 = New System.Windows.Forms.Label
        Me.LblPel1 = New System.Windows.Forms.Label
        Me.LblStatus1 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.FraMid1 = New System.Windows.Forms.GroupBox
        Me.ChkEls0 = New System.Windows.Forms.CheckBox
        Me.ChkAlm0 = New System.Windows.Forms.CheckBox
        Me.OptSvon0 = New System.Windows.Forms.Button
        Me.TxtRFH0 = New System.Windows.Forms.TextBox
        Me.TxtRMV0 = New System.Windows.Forms.TextBox
        Me.BtnClr0 = New System.Windows.Forms.Button
        Me.LblStatus0 = New System.Windows.Forms.Label
        Me.LblPel0 = New System.Windows.Forms.Label
        Me.LblMel0 = New System.Windows.Forms.Label
        Me.LblAlm0 = New System.Windows.Forms.Label
        Me.LblSvon0 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LblCtr0 = New System.Windows.Forms.Label
        Me.LblSpd0 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.FraMid2.SuspendLayout()
        Me.FraMid1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnStop
        '
        Me.BtnStop.BackColor = System.Drawing.SystemColors.Control
        Me.BtnStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnStop.Location = New System.Drawing.Point(512, 37)
        Me.BtnStop.Name = "BtnStop"
        Me.BtnStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnStop.Size = New System.Drawing.Size(81, 20)
        Me.BtnStop.TabIndex = 16
        Me.BtnStop.Text = "停止"
        '
        'BtnStart
        '
        Me.BtnStart.BackColor = System.Drawing.SystemColors.Control
        Me.BtnStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnStart.Location = New System.Drawing.Point(512, 15)
        Me.BtnStart.Name = "BtnStart"
        Me.BtnStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnStart.Size = New System.Drawing.Size(81, 20)
        Me.BtnStart.TabIndex = 15
        Me.BtnStart.Text = "スタート"
        '
        'FraMid2
        '
        Me.FraMid2.BackColor = System.Drawing.SystemColors.Control
        Me.FraMid2.Controls.Add(Me.BtnClr1)
        Me.FraMid2.Controls.Add(Me.OptSvon1)
        Me.FraMid2.Controls.Add(Me.ChkAlm1)
        Me.FraMid2.Controls.Add(Me.ChkEls1)
        Me.FraMid2.Controls.Add(Me.TxtRFH1)
        Me.FraMid2.Controls.Add(Me.TxtRMV1)
        Me.FraMid2.Controls.Add(Me.LblSpd1)
        Me.FraMid2.Controls.Add(Me.LblCtr1)
        Me.FraMid2.Controls.Add(Me.LblSvon1)
        Me.FraMid2.Controls.Add(Me.LblAlm1)
        Me.FraMid2.Controls.Add(Me.LblMel1)
        Me.FraMid2.Controls.Add(Me.LblPel1)
        Me.FraMid2.Controls.Add(Me.LblStatus1)
        Me.FraMid2.Controls.Add(Me.Label14)
        Me.FraMid2.Controls.Add(Me.Label13)
        Me.FraMid2.Controls.Add(Me.Label12)
        Me.FraMid2.Controls.Add(Me.Label10)
        Me.FraMid2.Controls.Add(Me.Label9)
        Me.FraMid2.Controls.Add(Me.Label8)
        Me.FraMid2.Controls.Add(Me.Label5)
        Me.FraMid2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraMid2.Location = New System.Drawing.Point(256, 7)
        Me.FraMid2.Name = "FraMid2"
        Me.FraMid2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraMid2.Size = New System.Drawing.Size(241, 215)
        Me.FraMid2.TabIndex = 1
        Me.FraMid2.TabStop = False
        '
        'BtnClr1
        '
        Me.BtnClr1.BackColor = System.Drawing.SystemColors.Control
        Me.BtnClr1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnClr1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnClr1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnClr1.Location = New System.Drawing.Point(184, 22)
        Me.BtnClr1.Name = "BtnClr1"
        Me.BtnClr1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnClr1.Size = New System.Drawing.Size(41, 19)
        Me.BtnClr1.TabIndex = 43
        Me.BtnClr1.Text = "CLR"
        '
        'OptSvon1
        '
        Me.OptSvon1.BackColor = System.Drawing.SystemColors.Control
        Me.OptSvon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptSvon1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OptSvon1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptSvon1.Location = New System.Drawing.Point(40, 185)
        Me.OptSvon1.Name = "OptSvon1"
        Me.OptSvon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptSvon1.Size = New System.Drawing.Size(49, 19)
        Me.OptSvon1.TabIndex = 42
        Me.OptSvon1.Text = "SVON"
        '
        'ChkAlm1
        '
        Me.ChkAlm1.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkAlm1.BackColor = System.Drawing.SystemColors.Control
        Me.ChkAlm1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkAlm1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkAlm1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkAlm1.Location = New System.Drawing.Point(104, 162)
        Me.ChkAlm1.Name = "ChkAlm1"
        Me.ChkAlm1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkAlm1.Size = New System.Drawing.Size(17, 19)
        Me.ChkAlm1.TabIndex = 41
        Me.ChkAlm1.Text = "B"
        Me.ChkAlm1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkEls1
        '
        Me.ChkEls1.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkEls1.BackColor = System.Drawing.SystemColors.Control
        Me.ChkEls1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkEls1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkEls1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkEls1.Location = New System.Drawing.Point(104, 118)
        Me.ChkEls1.Name = "ChkEls1"
        Me.ChkEls1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkEls1.Size = New System.Drawing.Size(17, 19)
        Me.ChkEls1.TabIndex = 40
        Me.ChkEls1.Text = "B"
        Me.ChkEls1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtRFH1
        '
        Me.TxtRFH1.AcceptsReturn = True
        Me.TxtRFH1.AutoSize = False
        Me.TxtRFH1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRFH1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRFH1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtRFH1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRFH1.Location = New System.Drawing.Point(112, 89)
        Me.TxtRFH1.MaxLength = 0
        Me.TxtRFH1.Name = "TxtRFH1"
        Me.TxtRFH1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRFH1.Size = New System.Drawing.Size(65, 16)
        Me.TxtRFH1.TabIndex = 39
        Me.TxtRFH1.Text = ""
        '
        'TxtRMV1
        '
        Me.TxtRMV1.AcceptsReturn = True
        Me.TxtRMV1.AutoSize = False
        Me.TxtRMV1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRMV1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRMV1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtRMV1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRMV1.Location = New System.Drawing.Point(112, 66)
        Me.TxtRMV1.MaxLength = 0
        Me.TxtRMV1.Name = "TxtRMV1"
        Me.TxtRMV1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRMV1.Size = New System.Drawing.Size(65, 17)
        Me.TxtRMV1.TabIndex = 38
        Me.TxtRMV1.Text = ""
        '
        'LblSpd1
        '
        Me.LblSpd1.BackColor = System.Drawing.SystemColors.Control
        Me.LblSpd1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSpd1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblSpd1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblSpd1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblSpd1.Location = New System.Drawing.Point(112, 44)
        Me.LblSpd1.Name = "LblSpd1"
        Me.LblSpd1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblSpd1.Size = New System.Drawing.Size(65, 16)
        Me.LblSpd1.TabIndex = 37
        '
        'LblCtr1
        '
        Me.LblCtr1.BackColor = System.Drawing.SystemColors.Control
        Me.LblCtr1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblCtr1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCtr1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblCtr1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCtr1.Location = New System.Drawing.Point(112, 22)
        Me.LblCtr1.Name = "LblCtr1"
        Me.LblCtr1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCtr1.Size = New System.Drawing.Size(65, 16)
        Me.LblCtr1.TabIndex = 36
        '
        'LblSvon1
        '
        Me.LblSvon1.BackColor = System.Drawing.SystemColors.Window
        Me.LblSvon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblSvon1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblSvon1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblSvon1.Location = New System.Drawing.Point(16, 185)
        Me.LblSvon1.Name = "LblSvon1"
        Me.LblSvon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblSvon1.Size = New System.Drawing.Size(17, 15)
        Me.LblSvon1.TabIndex = 35
        '
        'LblAlm1
        '
        Me.LblAlm1.BackColor = System.Drawing.SystemColors.Window
        Me.LblAlm1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblAlm1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblAlm1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblAlm1.Location = New System.Drawing.Point(16, 162)
        Me.LblAlm1.Name = "LblAlm1"
        Me.LblAlm1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblAlm1.Size = New System.Drawing.Size(17, 16)
        Me.LblAlm1.TabIndex = 34
        '
        'LblMel1
        '
        Me.LblMel1.BackColor = System.Drawing.SystemColors.Window
        Me.LblMel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblMel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMel1.Location = New System.Drawing.Point(16, 140)
        Me.LblMel1.Name = "LblMel1"
        Me.LblMel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMel1.Size = New System.Drawing.Size(17, 16)
        Me.LblMel1.TabIndex = 33
        '
        'LblPel1
        '
        Me.LblPel1.BackColor = System.Drawing.SystemColors.Window
        Me.LblPel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblPel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblPel1.Location = New System.Drawing.Point(16, 118)
        Me.LblPel1.Name = "LblPel1"
        Me.LblPel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPel1.Size = New System.Drawing.Size(17, 16)
        Me.LblPel1.TabIndex = 32
        '
        'LblStatus1
        '
        Me.LblStatus1.BackColor = System.Drawing.SystemColors.Control
        Me.LblStatus1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblStatus1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblStatus1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblStatus1.Location = New System.Drawing.Point(136, 118)
        Me.LblStatus1.Name = "LblStatus1"
        Me.LblStatus1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblStatus1.Size = New System.Drawing.Size(97, 90)
        Me.LblStatus1.TabIndex = 31
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(48, 118)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(41, 16)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "+ELS"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(48, 140)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(41, 16)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "-ELS"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(48, 162)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(41, 16)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "SVALM"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(16, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(97, 16)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "指令位置(pulse)"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(89, 16)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "指令速度(pps)"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(16, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(89, 16)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "移動量(pulse)"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(89, 15)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "動作速度(pps)"
        '
        'FraMid1
        '
        Me.FraMid1.BackColor = System.Drawing.SystemColors.Control
        Me.FraMid1.Controls.Add(Me.ChkEls0)
        Me.FraMid1.Controls.Add(Me.ChkAlm0)
        Me.FraMid1.Controls.Add(Me.OptSvon0)
        Me.FraMid1.Controls.Add(Me.TxtRFH0)
        Me.FraMid1.Controls.Add(Me.TxtRMV0)
        Me.FraMid1.Controls.Add(Me.BtnClr0)
        Me.FraMid1.Controls.Add(Me.LblStatus0)
        Me.FraMid1.Controls.Add(Me.LblPel0)
        Me.FraMid1.Controls.Add(Me.LblMel0)
        Me.FraMid1.Controls.Add(Me.LblAlm0)
        Me.FraMid1.Controls.Add(Me.LblSvon0)
        Me.FraMid1.Controls.Add(Me.Label11)
        Me.FraMid1.Controls.Add(Me.Label6)
        Me.FraMid1.Controls.Add(Me.Label7)
        Me.FraMid1.Controls.Add(Me.Label1)
        Me.FraMid1.Controls.Add(Me.Label2)
        Me.FraMid1.Controls.Add(Me.Label3)
        Me.FraMid1.Controls.Add(Me.LblCtr0)
        Me.FraMid1.Controls.Add(Me.LblSpd0)
        Me.FraMid1.Controls.Add(Me.Label4)
        Me.FraMid1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraMid1.Location = New System.Drawing.Point(8, 7)
        Me.FraMid1.Name = "FraMid1"
        Me.FraMid1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraMid1.Size = New System.Drawing.Size(241, 215)
        Me.FraMid1.TabIndex = 0
        Me.FraMid1.TabStop = False
        '
        'ChkEls0
        '
        Me.ChkEls0.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkEls0.BackColor = System.Drawing.SystemColors.Control
        Me.ChkEls0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkEls0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkEls0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkEls0.Location = New System.Drawing.Point(104, 118)
        Me.ChkEls0.Name = "ChkEls0"
        Me.ChkEls0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkEls0.Size = New System.Drawing.Size(17, 19)
        Me.ChkEls0.TabIndex = 29
        Me.ChkEls0.Text = "B"
        Me.ChkEls0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkAlm0
        '
        Me.ChkAlm0.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkAlm0.BackColor = System.Drawing.SystemColors.Control
        Me.ChkAlm0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkAlm0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkAlm0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkAlm0.Location = New System.Drawing.Point(104, 162)
        Me.ChkAlm0.Name = "ChkAlm0"
        Me.ChkAlm0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkAlm0.Size = New System.Drawing.Size(17, 19)
        Me.ChkAlm0.TabIndex = 28
        Me.ChkAlm0.Text = "B"
        Me.ChkAlm0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OptSvon0
        '
        Me.OptSvon0.BackColor = System.Drawing.SystemColors.Control
        Me.OptSvon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptSvon0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OptSvon0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptSvon0.Location = New System.Drawing.Point(40, 185)
        Me.OptSvon0.Name = "OptSvon0"
        Me.OptSvon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptSvon0.Size = New System.Drawing.Size(49, 19)
        Me.OptSvon0.TabIndex = 17
        Me.OptSvon0.Text = "SVON"
        '
        'TxtRFH0
        '
        Me.TxtRFH0.AcceptsReturn = True
        Me.TxtRFH0.AutoSize = False
        Me.TxtRFH0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRFH0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRFH0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtRFH0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRFH0.Location = New System.Drawing.Point(112, 89)
        Me.TxtRFH0.MaxLength = 0
        Me.TxtRFH0.Name = "TxtRFH0"
        Me.TxtRFH0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRFH0.Size = New System.Drawing.Size(65, 16)
        Me.TxtRFH0.TabIndex = 4
        Me.TxtRFH0.Text = ""
        '
        'TxtRMV0
        '
        Me.TxtRMV0.AcceptsReturn = True
        Me.TxtRMV0.AutoSize = False
        Me.TxtRMV0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRMV0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRMV0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtRMV0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRMV0.Location = New System.Drawing.Point(112, 66)
        Me.TxtRMV0.MaxLength = 0
        Me.TxtRMV0.Name = "TxtRMV0"
        Me.TxtRMV0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRMV0.Size = New System.Drawing.Size(65, 17)
        Me.TxtRMV0.TabIndex = 3
        Me.TxtRMV0.Text = ""
        '
        'BtnClr0
        '
        Me.BtnClr0.BackColor = System.Drawing.SystemColors.Control
        Me.BtnClr0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnClr0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnClr0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnClr0.Location = New System.Drawing.Point(184, 22)
        Me.BtnClr0.Name = "BtnClr0"
        Me.BtnClr0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnClr0.Size = New System.Drawing.Size(41, 19)
        Me.BtnClr0.TabIndex = 2
        Me.BtnClr0.Text = "CLR"
        '
        'LblStatus0
        '
        Me.LblStatus0.BackColor = System.Drawing.SystemColors.Control
        Me.LblStatus0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblStatus0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblStatus0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblStatus0.Location = New System.Drawing.Point(136, 118)
        Me.LblStatus0.Name = "LblStatus0"
        Me.LblStatus0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblStatus0.Size = New System.Drawing.Size(97, 90)
        Me.LblStatus0.TabIndex = 30
        '
        'LblPel0
        '
        Me.LblPel0.BackColor = System.Drawing.SystemColors.Window
        Me.LblPel0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPel0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblPel0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblPel0.Location = New System.Drawing.Point(16, 118)
        Me.LblPel0.Name = "LblPel0"
        Me.LblPel0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPel0.Size = New System.Drawing.Size(17, 16)
        Me.LblPel0.TabIndex = 24
        '
        'LblMel0
        '
        Me.LblMel0.BackColor = System.Drawing.SystemColors.Window
        Me.LblMel0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMel0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblMel0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMel0.Location = New System.Drawing.Point(16, 140)
        Me.LblMel0.Name = "LblMel0"
        Me.LblMel0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMel0.Size = New System.Drawing.Size(17, 16)
        Me.LblMel0.TabIndex = 23
        '
        'LblAlm0
        '
        Me.LblAlm0.BackColor = System.Drawing.SystemColors.Window
        Me.LblAlm0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblAlm0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblAlm0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblAlm0.Location = New System.Drawing.Point(16, 162)
        Me.LblAlm0.Name = "LblAlm0"
        Me.LblAlm0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblAlm0.Size = New System.Drawing.Size(17, 16)
        Me.LblAlm0.TabIndex = 22
        '
        'LblSvon0
        '
        Me.LblSvon0.BackColor = System.Drawing.SystemColors.Window
        Me.LblSvon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblSvon0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblSvon0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblSvon0.Location = New System.Drawing.Point(16, 185)
        Me.LblSvon0.Name = "LblSvon0"
        Me.LblSvon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblSvon0.Size = New System.Drawing.Size(17, 15)
        Me.LblSvon0.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(48, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(41, 16)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "+ELS"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(48, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(41, 16)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "-ELS"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(48, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(41, 16)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "SVALM"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(97, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "指令位置(pulse)"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(89, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "指令速度(pps)"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(89, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "移動量(pulse)"
        '
        'LblCtr0
        '
        Me.LblCtr0.BackColor = System.Drawing.SystemColors.Control
        Me.LblCtr0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblCtr0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCtr0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblCtr0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCtr0.Location = New System.Drawing.Point(112, 22)
        Me.LblCtr0.Name = "LblCtr0"
        Me.LblCtr0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCtr0.Size = New System.Drawing.Size(65, 16)
        Me.LblCtr0.TabIndex = 7
        '
        'LblSpd0
        '
        Me.LblSpd0.BackColor = System.Drawing.SystemColors.Control
        Me.LblSpd0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSpd0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblSpd0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblSpd0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblSpd0.Location = New System.Drawing.Point(112, 44)
        Me.LblSpd0.Name = "LblSpd0"
        Me.LblSpd0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblSpd0.Size = New System.Drawing.Size(65, 16)
        Me.LblSpd0.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(89, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "動作速度(pps)"
        '
        's5_mlt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(605, 231)
        Me.Controls.Add(Me.BtnStop)
        Me.Controls.Add(Me.BtnStart)
        Me.Controls.Add(Me.FraMid2)
        Me.Controls.Add(Me.FraMid1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "s5_mlt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraMid2.ResumeLayout(False)
        Me.FraMid1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
