Partial Class s4_pos
#Region "Windows フォーム デザイナで必要です。"
    Inherits System.Windows.Forms.Form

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

    Public WithEvents ChkAlm As System.Windows.Forms.CheckBox
    Public WithEvents ChkEls As System.Windows.Forms.CheckBox
    Public WithEvents BtnClr As System.Windows.Forms.Button
    Public WithEvents BtnQstp As System.Windows.Forms.Button
    Public WithEvents BtnDstp As System.Windows.Forms.Button
    Public WithEvents BtnCPos As System.Windows.Forms.Button
    Public WithEvents BtnAPos As System.Windows.Forms.Button
    Public WithEvents OptSvon As System.Windows.Forms.Button
    Public WithEvents TxtRMV As System.Windows.Forms.TextBox
    Public WithEvents TxtRFH As System.Windows.Forms.TextBox
    Public WithEvents LblStatus As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents LblSvon As System.Windows.Forms.Label
    Public WithEvents LblAlm As System.Windows.Forms.Label
    Public WithEvents LblMel As System.Windows.Forms.Label
    Public WithEvents LblPel As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents LblSpd As System.Windows.Forms.Label
    Public WithEvents LblCtr As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更してください。
    'コード エディタを使わないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ChkAlm = New System.Windows.Forms.CheckBox
        Me.ChkEls = New System.Windows.Forms.CheckBox
        Me.PosStsTmr = New System.Windows.Forms.Timer(Me.components)
        Me.BtnClr = New System.Windows.Forms.Button
        Me.BtnQstp = New System.Windows.Forms.Button
        Me.BtnDstp = New System.Windows.Forms.Button
        Me.BtnCPos = New System.Windows.Forms.Button
        Me.BtnAPos = New System.Windows.Forms.Button
        Me.OptSvon = New System.Windows.Forms.Button
        Me.TxtRMV = New System.Windows.Forms.TextBox
        Me.TxtRFH = New System.Windows.Forms.TextBox
        Me.LblStatus = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.LblSvon = New System.Windows.Forms.Label
        Me.LblAlm = New System.Windows.Forms.Label
        Me.LblMel = New System.Windows.Forms.Label
        Me.LblPel = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LblSpd = New System.Windows.Forms.Label
        Me.LblCtr = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ChkAlm
        '
        Me.ChkAlm.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkAlm.BackColor = System.Drawing.SystemColors.Control
        Me.ChkAlm.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkAlm.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkAlm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkAlm.Location = New System.Drawing.Point(104, 185)
        Me.ChkAlm.Name = "ChkAlm"
        Me.ChkAlm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkAlm.Size = New System.Drawing.Size(19, 19)
        Me.ChkAlm.TabIndex = 23
        Me.ChkAlm.Text = "B"
        Me.ChkAlm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkEls
        '
        Me.ChkEls.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkEls.BackColor = System.Drawing.SystemColors.Control
        Me.ChkEls.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkEls.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkEls.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkEls.Location = New System.Drawing.Point(104, 140)
        Me.ChkEls.Name = "ChkEls"
        Me.ChkEls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkEls.Size = New System.Drawing.Size(19, 19)
        Me.ChkEls.TabIndex = 22
        Me.ChkEls.Text = "B"
        Me.ChkEls.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PosStsTmr
        '
        '
        'BtnClr
        '
        Me.BtnClr.BackColor = System.Drawing.SystemColors.Control
        Me.BtnClr.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnClr.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnClr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnClr.Location = New System.Drawing.Point(184, 15)
        Me.BtnClr.Name = "BtnClr"
        Me.BtnClr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnClr.Size = New System.Drawing.Size(41, 19)
        Me.BtnClr.TabIndex = 20
        Me.BtnClr.Text = "CLR"
        '
        'BtnQstp
        '
        Me.BtnQstp.BackColor = System.Drawing.SystemColors.Control
        Me.BtnQstp.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnQstp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnQstp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnQstp.Location = New System.Drawing.Point(232, 81)
        Me.BtnQstp.Name = "BtnQstp"
        Me.BtnQstp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnQstp.Size = New System.Drawing.Size(113, 20)
        Me.BtnQstp.TabIndex = 19
        Me.BtnQstp.Text = "即停止"
        '
        'BtnDstp
        '
        Me.BtnDstp.BackColor = System.Drawing.SystemColors.Control
        Me.BtnDstp.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnDstp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnDstp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDstp.Location = New System.Drawing.Point(232, 59)
        Me.BtnDstp.Name = "BtnDstp"
        Me.BtnDstp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnDstp.Size = New System.Drawing.Size(113, 20)
        Me.BtnDstp.TabIndex = 18
        Me.BtnDstp.Text = "減速停止"
        '
        'BtnCPos
        '
        Me.BtnCPos.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCPos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnCPos.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnCPos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCPos.Location = New System.Drawing.Point(232, 37)
        Me.BtnCPos.Name = "BtnCPos"
        Me.BtnCPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnCPos.Size = New System.Drawing.Size(113, 20)
        Me.BtnCPos.TabIndex = 17
        Me.BtnCPos.Text = "定速位置決め"
        '
        'BtnAPos
        '
        Me.BtnAPos.BackColor = System.Drawing.SystemColors.Control
        Me.BtnAPos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnAPos.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnAPos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnAPos.Location = New System.Drawing.Point(232, 15)
        Me.BtnAPos.Name = "BtnAPos"
        Me.BtnAPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnAPos.Size = New System.Drawing.Size(113, 20)
        Me.BtnAPos.TabIndex = 16
        Me.BtnAPos.Text = "高速位置決め"
        '
        'OptSvon
        '
        Me.OptSvon.BackColor = System.Drawing.SystemColors.Control
        Me.OptSvon.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptSvon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OptSvon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptSvon.Location = New System.Drawing.Point(40, 207)
        Me.OptSvon.Name = "OptSvon"
        Me.OptSvon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptSvon.Size = New System.Drawing.Size(49, 19)
        Me.OptSvon.TabIndex = 15
        Me.OptSvon.Text = "SVON"
        '
        'TxtRMV
        '
        Me.TxtRMV.AcceptsReturn = True
        Me.TxtRMV.AutoSize = False
        Me.TxtRMV.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRMV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRMV.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtRMV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRMV.Location = New System.Drawing.Point(112, 59)
        Me.TxtRMV.MaxLength = 0
        Me.TxtRMV.Name = "TxtRMV"
        Me.TxtRMV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRMV.Size = New System.Drawing.Size(65, 17)
        Me.TxtRMV.TabIndex = 7
        Me.TxtRMV.Text = ""
        '
        'TxtRFH
        '
        Me.TxtRFH.AcceptsReturn = True
        Me.TxtRFH.AutoSize = False
        Me.TxtRFH.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRFH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRFH.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtRFH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRFH.Location = New System.Drawing.Point(112, 81)
        Me.TxtRFH.MaxLength = 0
        Me.TxtRFH.Name = "TxtRFH"
        Me.TxtRFH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRFH.Size = New System.Drawing.Size(65, 17)
        Me.TxtRFH.TabIndex = 5
        Me.TxtRFH.Text = ""
        '
        'LblStatus
        '
        Me.LblStatus.BackColor = System.Drawing.SystemColors.Control
        Me.LblStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblStatus.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblStatus.Location = New System.Drawing.Point(144, 118)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblStatus.Size = New System.Drawing.Size(201, 112)
        Me.LblStatus.TabIndex = 21
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(48, 185)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(41, 15)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "SVALM"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(48, 162)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(41, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "-ELS"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(48, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(41, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "+ELS"
        '
        'LblSvon
        '
        Me.LblSvon.BackColor = System.Drawing.SystemColors.Window
        Me.LblSvon.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblSvon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblSvon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblSvon.Location = New System.Drawing.Point(16, 207)
        Me.LblSvon.Name = "LblSvon"
        Me.LblSvon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblSvon.Size = New System.Drawing.Size(17, 15)
        Me.LblSvon.TabIndex = 11
        '
        'LblAlm
        '
        Me.LblAlm.BackColor = System.Drawing.SystemColors.Window
        Me.LblAlm.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblAlm.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblAlm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblAlm.Location = New System.Drawing.Point(16, 185)
        Me.LblAlm.Name = "LblAlm"
        Me.LblAlm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblAlm.Size = New System.Drawing.Size(17, 15)
        Me.LblAlm.TabIndex = 10
        '
        'LblMel
        '
        Me.LblMel.BackColor = System.Drawing.SystemColors.Window
        Me.LblMel.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblMel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMel.Location = New System.Drawing.Point(16, 162)
        Me.LblMel.Name = "LblMel"
        Me.LblMel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMel.Size = New System.Drawing.Size(17, 16)
        Me.LblMel.TabIndex = 9
        '
        'LblPel
        '
        Me.LblPel.BackColor = System.Drawing.SystemColors.Window
        Me.LblPel.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblPel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblPel.Location = New System.Drawing.Point(16, 140)
        Me.LblPel.Name = "LblPel"
        Me.LblPel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPel.Size = New System.Drawing.Size(17, 16)
        Me.LblPel.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(89, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "動作速度(pps)"
        '
        'LblSpd
        '
        Me.LblSpd.BackColor = System.Drawing.SystemColors.Control
        Me.LblSpd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSpd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblSpd.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblSpd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblSpd.Location = New System.Drawing.Point(112, 37)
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
        Me.LblCtr.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblCtr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCtr.Location = New System.Drawing.Point(112, 15)
        Me.LblCtr.Name = "LblCtr"
        Me.LblCtr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCtr.Size = New System.Drawing.Size(65, 15)
        Me.LblCtr.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(89, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "移動量(pulse)"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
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
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(97, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "指令位置(pulse)"
        '
        's4_pos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(359, 240)
        Me.Controls.Add(Me.ChkAlm)
        Me.Controls.Add(Me.ChkEls)
        Me.Controls.Add(Me.BtnClr)
        Me.Controls.Add(Me.BtnQstp)
        Me.Controls.Add(Me.BtnDstp)
        Me.Controls.Add(Me.BtnCPos)
        Me.Controls.Add(Me.BtnAPos)
        Me.Controls.Add(Me.OptSvon)
        Me.Controls.Add(Me.TxtRMV)
        Me.Controls.Add(Me.TxtRFH)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LblSvon)
        Me.Controls.Add(Me.LblAlm)
        Me.Controls.Add(Me.LblMel)
        Me.Controls.Add(Me.LblPel)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LblSpd)
        Me.Controls.Add(Me.LblCtr)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "s4_pos"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents PosStsTmr As System.Windows.Forms.Timer
#End Region
End Class
