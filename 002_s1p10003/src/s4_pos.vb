' Drives positioning moves from a form. The start buttons write an operation mode, a speed from
' TxtRFH and a move amount from TxtRMV to the device through hDev, then disable themselves until
' the move ends. A 100 ms timer polls the device's main status. When the stop or event bits are
' set, it shows the stop cause through posMsg and re-enables the start buttons; every tick also
' refreshes the limit, servo, counter and speed displays. A device error on a tick is reported
' once and stops the timer, and closing the form stops the timer before EndDev and then shows
' s0_menu.
Option Strict Off
Option Explicit On
Friend Class s4_pos
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Default instance returned by DefInstance; it is set either by the constructor when this form
	''' is the startup form or by the DefInstance getter.
	''' </summary>
	Private Shared m_vb6FormDefInstance As s4_pos
	''' <summary>
	''' True only while the DefInstance getter is constructing, so the constructor adopts that new
	''' object as the default instance.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' EntryPoint can be Nothing when there is no entry assembly method, and any
				' exception here is swallowed so construction still reaches InitializeComponent.
				Try
					'スタートアップ フォームの場合は、最初に作成されたインスタンスを既定のインスタンスにします。
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As s4_pos
		Get
			' A disposed default instance, such as one left after the form was closed, is replaced
			' by a fresh one instead of being returned.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New s4_pos()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As s4_pos)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	'-------------------------------------------------------------------------------
	' フォームクラスの Load イベントです。
	'-------------------------------------------------------------------------------
	Private Sub s4_pos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Setting a CheckState equal to the current one raises no CheckStateChanged, so the ELS
        ' and SVALM handlers run here only if the designer left a box checked; otherwise the
        ' captions stay as designed.
        ChkEls.CheckState = System.Windows.Forms.CheckState.Unchecked
        ChkAlm.CheckState = System.Windows.Forms.CheckState.Unchecked

        ' Defaults are a move amount of 10000 and a speed of 4000; MaxLength 8 and 5 keep typed
        ' values within Integer range, at most 99999999.
        TxtRMV.Text = "10000"
        TxtRMV.MaxLength = 8
        TxtRFH.Text = "4000"
        TxtRFH.MaxLength = 5

        ' Each tick reads the device, so hDev must be usable once the form loads; if it is not,
        ' the first tick reports the error and stops the timer.
        PosStsTmr.Enabled = True
        PosStsTmr.Interval = 100

	End Sub
	'-------------------------------------------------------------------------------
	' フォームクラスの終了のイベントです。
	'-------------------------------------------------------------------------------
    Private Sub s4_pos_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        ' The menu form is created before the device is released and shown only afterwards.
        Dim f As s0_menu = New s0_menu

        ' Stopping the timer first keeps any later tick from calling into the device after EndDev.
        PosStsTmr.Enabled = False
        Call EndDev()

        'ログインメニューを表示
        f.Show()
    End Sub

	'-------------------------------------------------------------------------------
	' 高速位置決めボタンのクリック
	'-------------------------------------------------------------------------------
	Private Sub BtnAPos_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnAPos.Click
		Dim ErrCode As Integer
		Dim RFH As Integer

		'動作モードの書き込み
		ErrCode = h1px_WritOpeMode(hDev, 0, 0, 65)
		' Any nonzero code is reported and the click ends before the move starts, leaving both
		' start buttons enabled.
		If ErrCode Then
			Call MntErrMsg(ErrCode)
			Exit Sub
		End If

		'動作速度の書き込み
		RFH = CInt(Val(TxtRFH.Text))
		' Val reads the leading number and ignores trailing text, so "4000rpm" gives 4000 and
		' "abc" gives 0; CInt rounds fractions to the nearest integer, with .5 going to the even
		' value (2.5 gives 2).
		ErrCode = h1px_WritFHSpd(hDev, 0, 0, RFH)
		If ErrCode Then
			Call MntErrMsg(ErrCode)
			Exit Sub
		End If

		'移動量の書き込み
		Dim RMV As Integer
		RMV = CInt(Val(TxtRMV.Text))
		' Only when all three writes succeed are the start buttons disabled below.
		ErrCode = h1px_MvAccStart(hDev, 0, 0, RMV)
		If ErrCode Then
			Call MntErrMsg(ErrCode)
			Exit Sub
		End If

		'他のボタンの一時無効化
		LblStatus.Text = ""
		' In this file only the timer re-enables these, once the status shows a stop cause or a
		' completion event; LblStatus is cleared so the next cause starts on an empty label.
		BtnAPos.Enabled = False
		BtnCPos.Enabled = False

	End Sub
	'-------------------------------------------------------------------------------
	' 定速位置決めボタンのクリック
	'-------------------------------------------------------------------------------
	Private Sub BtnCPos_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnCPos.Click
		Dim ErrCode As Integer
		Dim RFH As Integer

		'動作モードの書き込み
		ErrCode = h1px_WritOpeMode(hDev, 0, 0, 65)
		If ErrCode Then
			Call MntErrMsg(ErrCode)
			Exit Sub
		End If

		'動作速度の書き込み
		RFH = CInt(Val(TxtRFH.Text))
		ErrCode = h1px_WritFHSpd(hDev, 0, 0, RFH)
		If ErrCode Then
			Call MntErrMsg(ErrCode)
			Exit Sub
		End If

		'移動量の書き込み
		Dim RMV As Integer
		RMV = CInt(Val(TxtRMV.Text))
		' Differs from BtnAPos_Click only in this start call; mode, speed parsing and error
		' handling are identical.
		ErrCode = h1px_MvCnstStartFH(hDev, 0, 0, RMV)
		If ErrCode Then
			Call MntErrMsg(ErrCode)
			Exit Sub
		End If

		'他のボタンの一時無効化
		LblStatus.Text = ""
		BtnAPos.Enabled = False
		BtnCPos.Enabled = False

	End Sub
	'-------------------------------------------------------------------------------
	' 減速停止ボタンのクリック
	'-------------------------------------------------------------------------------
	Private Sub BtnDstp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnDstp.Click
		Dim ErrCode As Integer
		' The start buttons are not touched here; they come back only when a later tick sees the
		' stop or completion bits.
		ErrCode = h1px_DecStop(hDev, 0, 0)
		If ErrCode Then Call MntErrMsg(ErrCode)
	End Sub
	'-------------------------------------------------------------------------------
	'即停止止ボタンのクリック
	'-------------------------------------------------------------------------------
	Private Sub BtnQstp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnQstp.Click
		Dim ErrCode As Integer
		' Same error handling as the decelerating stop; only the stop call differs.
		ErrCode = h1px_QuickStop(hDev, 0, 0)
		If ErrCode Then Call MntErrMsg(ErrCode)
	End Sub
	'-------------------------------------------------------------------------------
	'SVON ボタンのクリック
	'-------------------------------------------------------------------------------
	Private Sub OptSvon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptSvon.Click
		Dim ErrCode As Integer
		Dim RO As Byte
		Dim SVON As Boolean

		' Bit 0 of the output byte is the servo state also shown by LblSvon on each tick, and the
		' click toggles it: a set bit sends SvOff and a clear bit sends SvOn.
		ErrCode = h1px_ReadOutp(hDev, 0, 0, RO)
		SVON = (RO And 1)
		If SVON Then
			ErrCode = h1px_SvOff(hDev, 0, 0)
		Else
			ErrCode = h1px_SvOn(hDev, 0, 0)
		End If
		If ErrCode Then Call MntErrMsg(ErrCode)
	End Sub
	'-------------------------------------------------------------------------------
	' +ELS ボタンのクリック
	'-------------------------------------------------------------------------------
	Private Sub ChkEls_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkEls.CheckStateChanged
		Dim ErrCode As Integer

		' Under Option Strict Off the CheckState converts to Boolean: Unchecked (0) is False,
		' while Checked and Indeterminate are True, so both of those send 1 and show caption "A".
		If ChkEls.CheckState Then
			ErrCode = h1px_SetEls(hDev, 0, 0, 1, 0)
			ChkEls.Text = "A"
		Else
			ErrCode = h1px_SetEls(hDev, 0, 0, 0, 0)
			ChkEls.Text = "B"
		End If
		If ErrCode Then Call MntErrMsg(ErrCode)
	End Sub
	'-------------------------------------------------------------------------------
	'SVALM ボタンのクリック
	'-------------------------------------------------------------------------------
	Private Sub ChkAlm_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkAlm.CheckStateChanged
		Dim ErrCode As Integer

        ' Same mapping as ChkEls: a checked box sends 1 with caption "A", and an unchecked box
        ' sends 0 with caption "B".
        If ChkAlm.CheckState Then
			ErrCode = h1px_SetSvAlm(hDev, 0, 0, 1, 0)
			ChkAlm.Text = "A"
		Else
			ErrCode = h1px_SetSvAlm(hDev, 0, 0, 0, 0)
			ChkAlm.Text = "B"
		End If
		If ErrCode Then Call MntErrMsg(ErrCode)
	End Sub
	'-------------------------------------------------------------------------------
	' CLRボタンのクリック
	'-------------------------------------------------------------------------------
	Private Sub BtnClr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnClr.Click
		Dim ErrCode As Integer

		' Only errors are reported here; the counter shown in LblCtr is re-read on the next tick.
		ErrCode = h1px_WritCtr(hDev, 0, 0, 0, 1)
		If ErrCode Then Call MntErrMsg(ErrCode)
	End Sub
	'-------------------------------------------------------------------------------
	' 位置決めの完了理由を表示
	'-------------------------------------------------------------------------------
    Function posMsg(ByVal code As Integer) 
        ' Messages are appended in bit order with only their own trailing period between them; the
        ' result is empty for a nonzero code with none of the tested bits, such as 128 or 2048.
        Dim MsgStr As String = ""
     
        ' Each stop cause is one bit, so a code with several bits set (for example 8 + 32 = 40)
        ' shows each of their messages.
        If (code = 0) Then
            MsgStr = MsgStr & ("正常終了.")
        End If
        If (code And 1) Then
            MsgStr = MsgStr & ("CMP1による停止.")
        End If
        If (code And 2) Then
            MsgStr = MsgStr & ("CMP2による停止.")
        End If
        If (code And 4) Then
            MsgStr = MsgStr & ("CMP3による停止.")
        End If
        If (code And 8) Then
            MsgStr = MsgStr & ("+ELSによる停止.")
        End If
        If (code And 16) Then
            MsgStr = MsgStr & ("-ELSによる停止.")
        End If
        If (code And 32) Then
            MsgStr = MsgStr & ("SVALMによる停止.")
        End If
        If (code And 64) Then
            MsgStr = MsgStr & ("CSTPによる停止.")
        End If
        If (code And 256) Then
            MsgStr = MsgStr & ("DLSによる停止.")
        End If
        If (code And 512) Then
            MsgStr = MsgStr & ("ﾊﾝﾄﾞﾙﾊﾟﾙｽﾊﾞｯﾌｧｵｰﾊﾞｰﾌﾛｰ.")
        End If
        If (code And 1024) Then
            MsgStr = MsgStr & ("通信ｴﾗｰによる停止.")
        End If
        If (code And 4096) Then
            MsgStr = MsgStr & ("位置のｵｰﾊﾞﾗｲﾄﾞ失敗.")
        End If
        ' 24576 is 8192 + 16384, and either of those bits shows this message.
        If (code And 24576) Then
            MsgStr = MsgStr & ("同相ｴﾗｰ.")
        End If
        ' The text goes to LblStatus rather than to the caller, and the start handlers clear that
        ' label when a new move begins.
        LblStatus.Text = MsgStr
    End Function
	'-------------------------------------------------------------------------------
	' 状態表示の更新イベント
	'-------------------------------------------------------------------------------
	Private Sub PosStsTmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PosStsTmr.Tick
		Dim Status As Short
		Dim ErrSts As Integer
		Dim EvSts As Integer
		Dim ExSts As Integer
		Dim RO As Byte
		Dim scntr As Integer
		Dim spd As Integer
		Dim ErrCode As Integer

		' Bit 4 of this status leads to reading the error status and bit 8 to reading the event
		' status; both can be handled on the same tick.
		ErrCode = h1px_ReadMainSts(hDev, 0, 0, Status)
		' Each device error disables the timer so the same failure is not reported every 100 ms;
		' in this file polling resumes only through the completion wait below.
		If ErrCode Then
			Call MntErrMsg(ErrCode)
			PosStsTmr.Enabled = False
			Exit Sub
		End If
	
		If (Status And 4) Then
			ErrCode = h1px_ReadErrorSts(hDev, 0, 0, ErrSts)
			If ErrCode Then
				Call MntErrMsg(ErrCode)
				PosStsTmr.Enabled = False
				Exit Sub
			End If
			Call posMsg(ErrSts)
			' 30719 covers every stop cause from 1 through 16384; an error status of 0 shows the
			' normal-end message but leaves both start buttons disabled.
			If (ErrSts And 30719) Then
                BtnAPos.Enabled = True
                BtnCPos.Enabled = True
			End If
		End If

		If (Status And 8) Then
			ErrCode = h1px_ReadEventSts(hDev, 0, 0, EvSts)
			If ErrCode Then
				Call MntErrMsg(ErrCode)
				PosStsTmr.Enabled = False
				Exit Sub
			End If
			' Only event bit 0 is acted on; any other event bits are read and ignored.
			If (EvSts And 1) = 1 Then
				'  定速位置決め完了を確認する
				' The timer waits while this polls, so no tick runs this handler again inside
				' DoEvents; a close during the wait ends it without using the closed device.
				PosStsTmr.Enabled = False
				' Polls until main status bit 8 clears, then shows the normal-end message with
				' code 0 and re-enables both start buttons.
				Do Until (Status And 8) = 0
					ErrCode = h1px_ReadMainSts(hDev, 0, 0, Status)
					If ErrCode Then
						Call MntErrMsg(ErrCode)
						PosStsTmr.Enabled = False
						Exit Sub
					End If
					System.Windows.Forms.Application.DoEvents()
					' Leaving here keeps the timer disabled, matching the state the close handler
					' sets.
					If hDev = -1 Then Exit Sub
				Loop
				' Re-enabled before the displays below are refreshed, so polling resumes on the
				' next tick after the wait.
				PosStsTmr.Enabled = True

				Call posMsg(0)

				'他のボタンの再表示
                BtnAPos.Enabled = True
                BtnCPos.Enabled = True
			End If
		End If

		'リミットの表示
		ErrCode = h1px_ReadExSts(hDev, 0, 0, ExSts)
		If ErrCode Then
			Call MntErrMsg(ErrCode)
			PosStsTmr.Enabled = False
			Exit Sub
		End If
		' ExSts bits 32, 64 and 128 drive LblAlm, LblPel and LblMel; for example 96 turns LblAlm
		' and LblPel red and leaves LblMel white.
		If ExSts And 32 Then
			LblAlm.BackColor = System.Drawing.Color.Red
		Else
			LblAlm.BackColor = System.Drawing.Color.White
		End If
		If ExSts And 64 Then
			LblPel.BackColor = System.Drawing.Color.Red
		Else
			LblPel.BackColor = System.Drawing.Color.White
		End If
		If ExSts And 128 Then
			LblMel.BackColor = System.Drawing.Color.Red
		Else
			LblMel.BackColor = System.Drawing.Color.White
		End If

		'サーボON の表示
		ErrCode = h1px_ReadOutp(hDev, 0, 0, RO)
		If ErrCode Then
			Call MntErrMsg(ErrCode)
			PosStsTmr.Enabled = False
			Exit Sub
		End If
		' Lime marks bit 0 set, the same bit OptSvon_Click tests to choose between SvOn and SvOff.
		If RO And 1 Then
			LblSvon.BackColor = System.Drawing.Color.Lime
		Else
			LblSvon.BackColor = System.Drawing.Color.White
		End If

		'カウンタ値の表示
		ErrCode = h1px_ReadCtr(hDev, 0, 0, 1, scntr)
		' Counter 1 is the one displayed, shown as a signed decimal string.
		If ErrCode Then
			Call MntErrMsg(ErrCode)
			PosStsTmr.Enabled = False
			Exit Sub
		End If
        LblCtr.Text = CStr(scntr)

		'動作速度の表示
        ErrCode = h1px_ReadSpd(hDev, 0, 0, spd)
		If ErrCode Then
			Call MntErrMsg(ErrCode)
			PosStsTmr.Enabled = False
			Exit Sub
        End If
        ' Like every display here, the speed is refreshed each tick only if no earlier read in the
        ' same tick failed.
        LblSpd.Text = CStr(spd)

    End Sub
End Class
