' Runs and monitors homing for one axis through h1pxl1a calls on the shared handle hDev. Each of
' the three homing buttons does the same steps in order: it sends the limit switch setting, a
' homing mode, the speed from TxtRFH and operation mode 24, starts the move and then disables all
' three buttons. OrgStsTmr then polls the board every 100 ms. The tick shows the stop cause
' through orgMsg, lights the signal lamps and re-enables the buttons once a stop or completion is
' seen. The check boxes send polarity settings whenever they change, and closing the form stops
' the timer before the device is released and a menu form is shown.
Option Strict Off
Option Explicit On
Friend Class s2_org
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shared default instance, created on demand by DefInstance and created again once the current
	''' one is disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As s2_org
	''' <summary>
	''' True only while the DefInstance getter is constructing, so the constructor adopts that
	''' object as the default.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

	Public Sub New()
		MyBase.New()
		' A new form becomes the default only when none exists and either DefInstance is building
		' it or this form's type declares the entry point; other New calls leave the existing
		' default alone.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' EntryPoint is Nothing when the executing assembly has no entry point; the empty
				' Catch turns that failure into simply not registering.
				Try
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As s2_org
		Get
			' A closed form is disposed, so the next access builds a fresh form rather than
			' returning the dead one.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New s2_org()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As s2_org)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Private Sub OrgStsTmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OrgStsTmr.Tick
		Dim sts As Byte
		Dim evnt As Integer
		Dim rtn As Integer
		Dim mstat As Integer
        Dim estat As Integer
		Dim spd As Integer
		Dim ctr As Integer
        Dim sts2 As Short

        ' The main status bits choose the path. &H4 shows the stop cause. &H8 together with event
        ' bit &H1 waits for completion. Every other tick falls through to refresh the lamps and
        ' counters.
        rtn = h1pxl1a.h1px_ReadMainSts(hDev, 0, 0, sts2)
		If rtn <> 0 Then
			Call MntErrMsg(rtn)
			' Stopping the timer keeps a failing read from reporting the same error every 100 ms.
			' Only Load and the end of the completion wait turn it back on, so monitoring stays
			' off after an error.
			OrgStsTmr.Enabled = False
			Exit Sub
		End If

        '原点復帰モードの時のみ停止条件のイベントを検出する
        If (sts2 And &H4S) = &H4S Then
            ' When mstat is 0 here, orgMsg shows the normal-end message on every tick while bit
            ' &H4 stays set.
            rtn = h1pxl1a.h1px_ReadErrorSts(hDev, 0, 0, mstat)
            If rtn <> 0 Then
                Call MntErrMsg(rtn)
                OrgStsTmr.Enabled = False
                Exit Sub
            End If

            '停止理由表示
            orgMsg(mstat)

            ' Any stop cause from 1 through 16384 (mask 30719) re-enables the homing buttons.
            If (mstat And 30719) <> 0 Then
                ' 30719 covers every bit from 1 to 16384 except 2048, so a status of only 2048
                ' leaves the buttons disabled. Bit 128 does re-enable them, although orgMsg adds
                ' no text for it.
                BtnOrg0.Enabled = True
                BtnOrg1.Enabled = True
                BtnOrg2.Enabled = True
            End If
        End If

        If (sts2 And &H8S) = &H8S Then
            rtn = h1pxl1a.h1px_ReadEventSts(hDev, 0, 0, estat)
            If rtn <> 0 Then
                Call MntErrMsg(rtn)
                OrgStsTmr.Enabled = False
                Exit Sub
            End If

            If (estat And &H1S) <> 0 Then
                ' This polls until bit &H8 of the main status clears. DoEvents keeps the form
                ' responsive; the timer waits meanwhile, so no tick runs this handler again, and a
                ' close during the wait ends it without using the closed device.
                OrgStsTmr.Enabled = False
                Do While (sts2 And &H8S) <> 0
                    rtn = h1pxl1a.h1px_ReadMainSts(hDev, 0, 0, sts2)
                    If rtn <> 0 Then
                        Call MntErrMsg(rtn)
                        OrgStsTmr.Enabled = False
                        Exit Sub
                    End If
                    Application.DoEvents()
                    If hDev = -1 Then Exit Sub
                Loop
                ' The timer restarts only when the wait ends normally; a read error or hDev = -1
                ' leaves it stopped.
                OrgStsTmr.Enabled = True

                '停止理由表示
                orgMsg(0)

                BtnOrg0.Enabled = True
                BtnOrg1.Enabled = True
                BtnOrg2.Enabled = True

                ' Returning here skips the lamp and counter refresh for this tick; the next tick
                ' performs it.
                Exit Sub
            End If
        End If

        '信号表示
        rtn = h1pxl1a.h1px_ReadExSts(hDev, 0, 0, evnt)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            OrgStsTmr.Enabled = False
            Exit Sub
        End If

		'ALM
		If (evnt And &H20S) Then
			' Under Option Strict Off a nonzero masked value counts as True, so each lamp lights
			' exactly when its bit is set.
			LblAlm.BackColor = System.Drawing.Color.Red
		Else
			LblAlm.BackColor = System.Drawing.Color.White
		End If
		'PEL
		If (evnt And &H40S) Then
			LblPel.BackColor = System.Drawing.Color.Red
		Else
			LblPel.BackColor = System.Drawing.Color.White
		End If
		'MEL
        If (evnt And &H80S) Then
            LblMel.BackColor = System.Drawing.Color.Red
        Else
            LblMel.BackColor = System.Drawing.Color.White
        End If
		'OLS
		If (evnt And &H100S) Then
			LblOls.BackColor = System.Drawing.Color.Lime
		Else
			LblOls.BackColor = System.Drawing.Color.White
		End If
		'EZ
		If (evnt And &H10000) Then
			LblEz.BackColor = System.Drawing.Color.Lime
		Else
			LblEz.BackColor = System.Drawing.Color.White
		End If

		' Bit 0 of this output status is the same bit OptSvon_Click reads to choose between servo
		' off and servo on.
		rtn = h1pxl1a.h1px_ReadOutp(hDev, 0, 0, sts)
		If rtn <> 0 Then
			Call MntErrMsg(rtn)
			OrgStsTmr.Enabled = False
			Exit Sub
		End If
		'SVON
		If sts And &H1S Then
			LblSvon.BackColor = System.Drawing.Color.Lime
		Else
			LblSvon.BackColor = System.Drawing.Color.White
		End If
		'位置カウンタの読み込み
        rtn = h1pxl1a.h1px_ReadCtr(hDev, 0, 0, 1, ctr)
		If rtn <> 0 Then
			Call MntErrMsg(rtn)
			OrgStsTmr.Enabled = False
			Exit Sub
		End If
		' Counter 1 is the one shown as the position. This value and the speed update only when
		' every earlier read in the tick has succeeded.
		LblCtr.Text = CStr(ctr)

		'速度カウンタの読み出し
        rtn = h1pxl1a.h1px_ReadSpd(hDev, 0, 0, spd)
		If rtn <> 0 Then
			Call MntErrMsg(rtn)
			OrgStsTmr.Enabled = False
			Exit Sub
		End If
		LblSpd.Text = CStr(spd)

	End Sub
	''' <summary>
	''' If a box starts checked, unchecking it here raises its CheckStateChanged handler, which
	''' sends the B setting to the board before the timer starts.
	''' </summary>
	Private Sub s2_org_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		ChkEls.CheckState = System.Windows.Forms.CheckState.Unchecked
		ChkOls.CheckState = System.Windows.Forms.CheckState.Unchecked
		ChkAlm.CheckState = System.Windows.Forms.CheckState.Unchecked
		ChkEz.CheckState = System.Windows.Forms.CheckState.Unchecked
		
		' MaxLength 5 caps entries at 99999, which CInt converts without overflow.
		TxtRFH.Text = "4000"
		TxtRFH.MaxLength = 5
		
		OrgStsTmr.Enabled = True
		OrgStsTmr.Interval = 100

	End Sub
	''' <summary>
	''' The timer is stopped before EndDev so that no tick reads through the released handle. Every
	''' close builds a new menu form instead of reusing one.
	''' </summary>
	Private Sub s2_org_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
		Dim menu As s0_menu
		menu = New s0_menu
        OrgStsTmr.Enabled = False
        s1p10002Module.EndDev()
		menu.Show()
	End Sub
	''' <summary>
	''' Homing mode 1. Each failed step exits before the buttons are disabled, so a start that fails
	''' leaves them usable.
	''' </summary>
	Private Sub BtnOrg0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnOrg0.Click
		Dim rtn As Integer

		' The limit switch setting is sent again before every start, matching what
		' ChkEls_CheckStateChanged sends for the same box state.
		If ChkEls.CheckState <> 0 Then
			'ELS有効
            rtn = h1pxl1a.h1px_SetEls(hDev, 0, 0, 1, 0)
		Else
			'ELS無効
            rtn = h1pxl1a.h1px_SetEls(hDev, 0, 0, 0, 0)
		End If
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

		'原点復帰モードの設定
        rtn = h1pxl1a.h1px_SetOrgMode(hDev, 0, 0, 1)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

		'原点復帰速度の設定
        rtn = h1pxl1a.h1px_WritFHSpd(hDev, 0, 0, CInt(Val(TxtRFH.Text)))
        ' Val reads leading digits, so "4000" sends 4000, "40a0" sends 40, and empty or
        ' non-numeric text sends 0.
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

		'駆動方式の設定 (原点復帰開始)
        rtn = h1pxl1a.h1px_WritOpeMode(hDev, 0, 0, 24)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

		'原点復帰開始
        rtn = h1pxl1a.h1px_AccStart(hDev, 0, 0)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

        LblStatus.Text = ""


        ' The buttons stay disabled until OrgStsTmr_Tick sees a stop cause or completion and
        ' re-enables them.
        BtnOrg0.Enabled = False
        BtnOrg1.Enabled = False
        BtnOrg2.Enabled = False
	End Sub
	''' <summary>
	''' Same sequence as BtnOrg0_Click but with homing mode 2.
	''' </summary>
	Private Sub BtnOrg1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnOrg1.Click
		Dim rtn As Integer

		If ChkEls.CheckState <> 0 Then
			'ELS有効
            rtn = h1pxl1a.h1px_SetEls(hDev, 0, 0, 1, 0)
		Else
			'ELS無効
            rtn = h1pxl1a.h1px_SetEls(hDev, 0, 0, 0, 0)
		End If
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

		'原点復帰モードの設定
        rtn = h1pxl1a.h1px_SetOrgMode(hDev, 0, 0, 2)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

		'原点復帰速度の設定
        rtn = h1pxl1a.h1px_WritFHSpd(hDev, 0, 0, CInt(Val(TxtRFH.Text)))
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

		'駆動方式の設定 (原点復帰開始)
        rtn = h1pxl1a.h1px_WritOpeMode(hDev, 0, 0, 24)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

		'原点復帰開始
        rtn = h1pxl1a.h1px_AccStart(hDev, 0, 0)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

        LblStatus.Text = ""


		BtnOrg0.Enabled = False
		BtnOrg1.Enabled = False
		BtnOrg2.Enabled = False
	End Sub
	''' <summary>
	''' Same sequence as BtnOrg0_Click but with homing mode 6.
	''' </summary>
	Private Sub BtnOrg2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnOrg2.Click
		Dim rtn As Integer

		If ChkEls.CheckState <> 0 Then
			'ELS有効
            rtn = h1pxl1a.h1px_SetEls(hDev, 0, 0, 1, 0)
		Else
			'ELS無効
            rtn = h1pxl1a.h1px_SetEls(hDev, 0, 0, 0, 0)
		End If
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

		'原点復帰モードの設定
        rtn = h1pxl1a.h1px_SetOrgMode(hDev, 0, 0, 6)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

		'原点復帰速度の設定
        rtn = h1pxl1a.h1px_WritFHSpd(hDev, 0, 0, CInt(Val(TxtRFH.Text)))
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

		'駆動方式の設定 (原点復帰開始)
        rtn = h1pxl1a.h1px_WritOpeMode(hDev, 0, 0, 24)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

		'原点復帰開始
        rtn = h1pxl1a.h1px_AccStart(hDev, 0, 0)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

        LblStatus.Text = ""

        BtnOrg0.Enabled = False
        BtnOrg1.Enabled = False
        BtnOrg2.Enabled = False
    End Sub
    Private Sub BtnStp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnStp.Click
        Dim rtn As Integer

        ' Only requests the decelerating stop; re-enabling the homing buttons is left to
        ' OrgStsTmr_Tick.
        rtn = h1pxl1a.h1px_DecStop(hDev, 0, 0)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If
	End Sub
	Private Sub OptSvon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptSvon.Click
		Dim sts As Byte
		Dim rtn As Integer

        rtn = h1pxl1a.h1px_ReadOutp(hDev, 0, 0, sts)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

        ' The board's current output bit 0 decides the direction, so each click toggles the servo
        ' from whatever state the board reports.
        If sts And 1 Then
            rtn = h1pxl1a.h1px_SvOff(hDev, 0, 0)
        Else
            ' SVON ON
            rtn = h1pxl1a.h1px_SvOn(hDev, 0, 0)
        End If

        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
		End If
	End Sub
	Private Sub ChkEls_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkEls.CheckStateChanged
        Dim rtn As Integer

		' The A or B text changes even when the call fails, because it is set before rtn is
		' tested.
		If ChkEls.CheckState <> 0 Then
			'ELS有効
			'チェックボックスの文字を変更
            rtn = h1pxl1a.h1px_SetEls(hDev, 0, 0, 1, 0)
			ChkEls.Text = "A"
		Else
			'ELS無効
			'チェックボックスの文字を変更
            rtn = h1pxl1a.h1px_SetEls(hDev, 0, 0, 0, 0)
			ChkEls.Text = "B"
        End If

        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

	End Sub
	''' <summary>
	''' Same pattern as ChkEls: checked sends 1 and shows A, unchecked sends 0 and shows B.
	''' </summary>
	Private Sub ChkOls_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkOls.CheckStateChanged
        Dim rtn As Integer

		'OLS極性
		If ChkOls.CheckState <> 0 Then
			'OLS有効
			'チェックボックスの文字を変更
            rtn = h1pxl1a.h1px_SetOls(hDev, 0, 0, 1)
			ChkOls.Text = "A"
		Else
			'OLS無効
			'チェックボックスの文字を変更
            rtn = h1pxl1a.h1px_SetOls(hDev, 0, 0, 0)
			ChkOls.Text = "B"
		End If
		If rtn <> 0 Then
			Call MntErrMsg(rtn)
			Exit Sub
		End If

	End Sub
	''' <summary>
	''' Same pattern as ChkEls, with the enable flag in the fourth argument of SetSvAlm.
	''' </summary>
	Private Sub ChkAlm_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkAlm.CheckStateChanged
        Dim rtn As Integer

		'SVALM極性
		If ChkAlm.CheckState <> 0 Then
			'SVALM有効
			'チェックボックスの文字を変更
            rtn = h1pxl1a.h1px_SetSvAlm(hDev, 0, 0, 1, 0)
			ChkAlm.Text = "A"
		Else
			'SVALM無効
			'チェックボックスの文字を変更
            rtn = h1pxl1a.h1px_SetSvAlm(hDev, 0, 0, 0, 0)
			ChkAlm.Text = "B"
		End If
		If rtn <> 0 Then
			Call MntErrMsg(rtn)
			Exit Sub
		End If

	End Sub
	''' <summary>
	''' Unlike the other boxes, the enable flag here is the last argument of SetEz.
	''' </summary>
	Private Sub ChkEz_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkEz.CheckStateChanged
        Dim rtn As Integer

		'EZ検出極性
		If ChkEz.CheckState <> 0 Then
			'EZ検出
			'チェックボックスの文字を変更
            rtn = h1pxl1a.h1px_SetEz(hDev, 0, 0, 0, 1)
			ChkEz.Text = "A"
		Else
			'EZ無効
			'チェックボックスの文字を変更
            rtn = h1pxl1a.h1px_SetEz(hDev, 0, 0, 0, 0)
			ChkEz.Text = "B"
		End If
		If rtn <> 0 Then
			Call MntErrMsg(rtn)
			Exit Sub
		End If

	End Sub
    ''' <summary>
    ''' Each stop cause is one bit, so a status with several bits set (8 + 16 = 24, for example)
    ''' shows each of their messages. 24576 stands for two bits (8192 and 16384), either of which
    ''' shows its message.
    ''' </summary>
    Function orgMsg(ByVal code As Integer)
        Dim msg As String

        msg = ""    'メッセージの初期化

        ' Code 0 gives only the normal-end text, and the completion wait passes exactly 0. Texts
        ' for several bits are joined with no separator beyond each trailing period; for example,
        ' 3 gives the CMP1 text followed by the CMP2 text.
        If code = 0 Then            '正常終了
            msg = msg & "正常終了."
        End If
        If code And 1 Then            'CMP１によるオートストップ
            msg = msg & "CMP1による停止."
        End If
        If code And 2 Then            'CMP2によるオートストップ
            msg = msg & "CMP2による停止."
        End If
        If code And 4 Then            'CMP3によるオートストップ
            msg = msg & "CMP3による停止."
        End If
        If code And 8 Then            '+ELSによるオートストップ
            msg = msg & "+ELSによる停止."
        End If
        If code And 16 Then           '-ELSによるオートストップ
            msg = msg & "-ELSによる停止."
        End If
        If code And 32 Then           'SVALMによるオートストップ
            msg = msg & "SVALMによる停止."
        End If
        If code And 64 Then           'CSTPによるオートストップ
            msg = msg & "CSTPによる停止."
        End If
        ' Bits 128 and 2048 have no test here, so they add no text.
        If code And 256 Then           'DLSによるオートストップ
            msg = msg & "DLSによる停止."
        End If
        If code And 512 Then           'ハンドルパルスバッファオーバーフロー
            msg = msg & "ﾊﾝﾄﾞﾙﾊﾟﾙｽﾊﾞｯﾌｧｵｰﾊﾞｰﾌﾛｰ."
        End If
        If code And 1024 Then          '通信エラーによる停止
            msg = msg & "通信ｴﾗｰによる停止."
        End If
        If code And 4096 Then         '位置のオーバーライド失敗
            msg = msg & "位置のｵｰﾊﾞﾗｲﾄﾞ失敗."
        End If
        If code And 24576 Then        '同相エラー
            msg = msg & "同相ｴﾗｰ."
        End If

        ' If no bit matches, the empty message clears the label.
        LblStatus.Text = msg

    End Function
End Class
