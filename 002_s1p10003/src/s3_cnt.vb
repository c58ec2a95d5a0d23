' A status and manual-operation window for a device reached through hDev and the h1px_ calls, each
' of which returns nonzero on failure. A 100 ms timer polls main, error, event, extra and output
' status, then updates the status text, the alarm, limit and servo-on colours, and the counter and
' speed labels. The four start buttons write a mode value (0 or 8) and the speed from TxtRFH,
' start motion, then disable themselves. The timer re-enables them once it sees a stop cause or a
' finished event. Closing the window stops the timer, calls EndDev and opens a new menu form.
Partial Friend Class s3_cnt

#Region "Windows 用フォーム デザイナ生成コード "

	''' <summary>
	''' Registers the new form as the shared default instance if none exists yet. That happens
	''' either because DefInstance is constructing it or because this type declares the entry point.
	''' If the assembly has no entry point, EntryPoint is Nothing and the resulting exception is
	''' swallowed, so the form is simply not registered.
	''' </summary>
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try 
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
#End Region 
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As s3_cnt
	''' <summary>
	''' True only while the DefInstance getter runs New, so the constructor knows to claim the
	''' default slot.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As s3_cnt
		Get
			' A disposed form, such as one already closed, is replaced by a fresh one, so callers
			' never get a closed instance back.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New s3_cnt()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			' Assigning replaces the stored reference only; the previous form is not closed or
			' disposed here.
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
    ''' <summary>
    ''' Runs every 100 ms. Each device read aborts the tick on failure, shows the error and disables
    ''' the timer, so polling stays off until something re-enables it.
    ''' </summary>
    Private Sub CntStsTmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CntStsTmr.Tick

        Dim mainsts1 As Short
        Dim perr1 As Integer
        Dim pevent1 As Integer
        Dim exsts1 As Integer
        Dim outp1 As Byte
        Dim spd1, ctr1 As Integer
        Dim rtn As Integer
        rtn = 0

        ' Bit 4 of mainsts1 selects the error branch and bit 8 the event branch. Both can run in
        ' one tick, in which case cntMsg(0) below overwrites the error text.
        rtn = h1px_ReadMainSts(hDev, 0, 0, mainsts1)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            CntStsTmr.Enabled = False
            Exit Sub
        End If

        'エラー要因が発生した時
        'エラー要因を表示する。START,STOPボタンをEnable。
        'タイマーは停止しない
        If (mainsts1 And 4) Then
            '要因取得
            rtn = h1px_ReadErrorSts(hDev, 0, 0, perr1)
            If rtn <> 0 Then
                MntErrMsg(rtn)
                CntStsTmr.Enabled = False
                Exit Sub
            End If
            ' cntMsg tests each bit, so a cause with several bits set, such as 8 Or 32 = 40, shows
            ' each of their messages.
            Call cntMsg(perr1)
            ' 30719 covers every stop cause from 1 through 16384, and each re-enables the start
            ' buttons.
            If perr1 And 30719 Then
                BtnPAcc.Enabled = True
                BtnMAcc.Enabled = True
                BtnPCst.Enabled = True
                BtnMCst.Enabled = True
            End If
        End If

        'イベント要因が発生した時、
        'START,STOPボタンをEnable。
        If (mainsts1 And 8) Then
            rtn = h1px_ReadEventSts(hDev, 0, 0, pevent1)
            If rtn <> 0 Then
                MntErrMsg(rtn)
                CntStsTmr.Enabled = False
                Exit Sub
            End If
            If pevent1 And 1 Then
                ' Blocks this tick until main status bit 8 clears. DoEvents keeps the window
                ' painting and lets other handlers run; the timer waits meanwhile, so no later
                ' tick enters here, and a close during the wait ends it without using the closed
                ' device.
                CntStsTmr.Enabled = False
                ' The loop re-reads into mainsts1 itself, so its condition follows the live
                ' status.
                While mainsts1 And 8
                    rtn = h1px_ReadMainSts(hDev, 0, 0, mainsts1)
                    If rtn <> 0 Then
                        MntErrMsg(rtn)
                        CntStsTmr.Enabled = False
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    If hDev = -1 Then Exit Sub
                End While
                ' Polling resumes only when the loop ends normally; the error and closed-device
                ' exits leave the timer off.
                CntStsTmr.Enabled = True
                Call cntMsg(0)
                BtnPAcc.Enabled = True
                BtnMAcc.Enabled = True
                BtnPCst.Enabled = True
                BtnMCst.Enabled = True
            End If
        End If

        '+ELS MELS SVALMが発生した時、ラベルの色を赤に変更
        rtn = h1px_ReadExSts(hDev, 0, 0, exsts1)
        If rtn <> 0 Then
            MntErrMsg(rtn)
            CntStsTmr.Enabled = False
            Exit Sub
        End If

        If (exsts1 And (32)) Then
            LblAlm.BackColor = System.Drawing.Color.Red
        Else
            LblAlm.BackColor = System.Drawing.Color.White
        End If

        If (exsts1 And (64)) Then
            LblPel.BackColor = System.Drawing.Color.Red
        Else
            LblPel.BackColor = System.Drawing.Color.White
        End If

        If (exsts1 And (128)) Then
            LblMel.BackColor = System.Drawing.Color.Red
        Else
            LblMel.BackColor = System.Drawing.Color.White
        End If

        'サーボオンが発生した時、ラベルの色を緑に変更	
        rtn = h1px_ReadOutp(hDev, 0, 0, outp1)
        If rtn <> 0 Then
            MntErrMsg(rtn)
            CntStsTmr.Enabled = False
            Exit Sub
        End If
        ' Bit 1 of the output byte drives the servo-on colour; OptSvon_Click reads the same bit to
        ' decide its toggle.
        If (outp1 And (1)) Then
            LblSvon.BackColor = System.Drawing.Color.Lime
        Else
            LblSvon.BackColor = System.Drawing.Color.White
        End If

        '指令位置、指令速度情報を更新
        rtn = h1px_ReadCtr(hDev, 0, 0, 1, ctr1)
        If rtn <> 0 Then
            MntErrMsg(rtn)
            CntStsTmr.Enabled = False
            Exit Sub
        End If
        ' The Integer values are converted implicitly to label text.
        LblCtr.Text = ctr1
        rtn = h1px_ReadSpd(hDev, 0, 0, spd1)
        If rtn <> 0 Then
            MntErrMsg(rtn)
            CntStsTmr.Enabled = False
            Exit Sub
        End If
        LblSpd.Text = spd1

    End Sub
    ''' <summary>
    ''' Setting Unchecked raises CheckStateChanged only if the state actually changes, so the device
    ''' write in those handlers runs at load only in that case.
    ''' </summary>
    Private Sub s3_cnt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ChkEls.CheckState = System.Windows.Forms.CheckState.Unchecked
        ChkAlm.CheckState = System.Windows.Forms.CheckState.Unchecked
        TxtRFH.Text = "4000"
        ' MaxLength limits typed input to five characters; it does not stop code from assigning a
        ' longer value.
        TxtRFH.MaxLength = 5

        'タイマーコントロール用 タイマーのイベントを有効にする	
        'タイマーのインターバルをセットする	
        CntStsTmr.Enabled = True
        CntStsTmr.Interval = 100

    End Sub
    ''' <summary>
    ''' The timer is disabled before EndDev, so no later tick polls a closed device. Every close
    ''' creates and shows a new menu form.
    ''' </summary>
    Private Sub s3_cnt_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

        Dim menu As New s0_menu()

        CntStsTmr.Enabled = False

        Call EndDev() 'ドライバーのクローズ

        menu.Show() 'メニューのフォーム表示


    End Sub
    ''' <summary>
    ''' The order is mode, then speed, then start. If any step fails, the error is shown and the
    ''' buttons stay enabled, so a failed start never locks the controls.
    ''' </summary>
    Private Sub BtnPAcc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnPAcc.Click

        Dim rtn As Integer
        rtn = h1px_WritOpeMode(hDev, 0, 0, 0)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

        Dim Spd As Integer
        ' Val reads only the leading number, so "12ab" gives 12 and "" gives 0. The Double is then
        ' rounded to Integer, so "2.5" becomes 2.
        Spd = Val(TxtRFH.Text)
        rtn = h1px_WritFHSpd(hDev, 0, 0, Spd)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If
        rtn = h1px_AccStart(hDev, 0, 0)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

        ' The status text is cleared only after the start succeeds. The buttons stay disabled
        ' until the timer sees a stop cause or an end event.
        LblStatus.Text = ""

        'Btn_p_acc Enabled を False にする	
        'Btn_m_acc Enabled を False にする	
        'BtnCstP Enabled を False にする	
        'BtnCstM Enabled を False にする	

        BtnPAcc.Enabled = False
        BtnMAcc.Enabled = False
        BtnPCst.Enabled = False
        BtnMCst.Enabled = False

    End Sub
    ''' <summary>
    ''' Same sequence as BtnPAcc_Click, but writes mode value 8 instead of 0.
    ''' </summary>
    Private Sub BtnMAcc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnMAcc.Click

        Dim rtn As Integer
        rtn = h1px_WritOpeMode(hDev, 0, 0, 8)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

        Dim Spd As Integer
        Spd = Val(TxtRFH.Text)
        rtn = h1px_WritFHSpd(hDev, 0, 0, Spd)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If
        rtn = h1px_AccStart(hDev, 0, 0)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

        LblStatus.Text = ""

        'Btn_p_acc Enabled を False にする	
        'Btn_m_acc Enabled を False にする	
        'BtnCstP Enabled を False にする	
        'BtnCstM Enabled を False にする	

        BtnPAcc.Enabled = False
        BtnMAcc.Enabled = False
        BtnPCst.Enabled = False
        BtnMCst.Enabled = False

    End Sub
    ''' <summary>
    ''' Like BtnPAcc_Click with mode 0, but starts through h1px_CnstStartFH instead of
    ''' h1px_AccStart.
    ''' </summary>
    Private Sub BtnPCst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnPCst.Click

        Dim rtn As Integer
        rtn = h1px_WritOpeMode(hDev, 0, 0, 0)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

        Dim Spd As Integer
        Spd = Val(TxtRFH.Text)
        rtn = h1px_WritFHSpd(hDev, 0, 0, Spd)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If
        rtn = h1px_CnstStartFH(hDev, 0, 0)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

        LblStatus.Text = ""

        'Btn_p_acc Enabled を False にする	
        'Btn_m_acc Enabled を False にする	
        'BtnCstP Enabled を False にする	
        'BtnCstM Enabled を False にする	
        BtnPAcc.Enabled = False
        BtnMAcc.Enabled = False
        BtnPCst.Enabled = False
        BtnMCst.Enabled = False

    End Sub
    ''' <summary>
    ''' Mode value 8 with the h1px_CnstStartFH start; the same failure and disabling rules as the
    ''' other start handlers apply.
    ''' </summary>
    Private Sub BtnMCst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnMCst.Click

        Dim rtn As Integer
        rtn = h1px_WritOpeMode(hDev, 0, 0, 8)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

        Dim Spd As Integer
        Spd = Val(TxtRFH.Text)
        rtn = h1px_WritFHSpd(hDev, 0, 0, Spd)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If
        rtn = h1px_CnstStartFH(hDev, 0, 0)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

        LblStatus.Text = ""

        'Btn_p_acc Enabled を False にする	
        'Btn_m_acc Enabled を False にする	
        'BtnCstP Enabled を False にする	
        'BtnCstM Enabled を False にする	

        BtnPAcc.Enabled = False
        BtnMAcc.Enabled = False
        BtnPCst.Enabled = False
        BtnMCst.Enabled = False

    End Sub
    ''' <summary>
    ''' Leaves the start buttons alone. They come back only when the timer reads a stop cause in the
    ''' 30719 mask or event bit 1.
    ''' </summary>
    Private Sub BtnDstp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnDstp.Click
        Dim rtn As Integer
        rtn = h1px_DecStop(hDev, 0, 0)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
        End If
    End Sub
    ''' <summary>
    ''' Like BtnDstp_Click, but calls h1px_QuickStop; button re-enabling is again left to the timer.
    ''' </summary>
    Private Sub BtnQstp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnQstp.Click
        Dim rtn As Integer
        rtn = h1px_QuickStop(hDev, 0, 0)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
        End If
    End Sub
    ''' <summary>
    ''' The toggle follows the device's output bit, not the option button's own state, so each click
    ''' inverts whatever the device reports. LblSvon changes colour on the next tick.
    ''' </summary>
    Private Sub OptSvon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptSvon.Click
        Dim rtn As Integer
        Dim outp1 As Byte

        'サーボオン出力の情報取得
        rtn = h1px_ReadOutp(hDev, 0, 0, outp1)
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
            Exit Sub
        End If

        'サーボオン信号のON/OFF
        If (outp1 And (1)) Then
            rtn = h1px_SvOff(hDev, 0, 0)
        Else
            rtn = h1px_SvOn(hDev, 0, 0)
        End If

        If rtn <> 0 Then
            Call MntErrMsg(rtn)
        End If

    End Sub
    Private Sub ChkEls_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkEls.CheckStateChanged
        Dim rtn As Integer
        ' Any non-Unchecked state sends 1 with caption "A", and Unchecked sends 0 with caption
        ' "B". The caption changes even when the device call fails.
        If ChkEls.CheckState <> 0 Then
            rtn = h1px_SetEls(hDev, 0, 0, 1, 0)
            ChkEls.Text = "A"
        Else
            rtn = h1px_SetEls(hDev, 0, 0, 0, 0)
            ChkEls.Text = "B"
        End If
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
        End If

    End Sub
    ''' <summary>
    ''' Same pattern as ChkEls_CheckStateChanged, applied through h1px_SetSvAlm.
    ''' </summary>
    Private Sub ChkAlm_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkAlm.CheckStateChanged
        Dim rtn As Integer
        If ChkAlm.CheckState <> 0 Then
            rtn = h1px_SetSvAlm(hDev, 0, 0, 1, 0)
            ChkAlm.Text = "A"
        Else
            rtn = h1px_SetSvAlm(hDev, 0, 0, 0, 0)
            ChkAlm.Text = "B"
        End If
        If rtn <> 0 Then
            Call MntErrMsg(rtn)
        End If
    End Sub
    ''' <summary>
    ''' Each set bit writes its text. 24576 is 8192 + 16384, and either bit writes that text.
    ''' The return value is never assigned and callers ignore it.
    ''' </summary>
    Function cntMsg(ByVal code As Integer) As Object
        ' Texts are appended in ascending bit order, so code 9 yields the CMP1 text followed by
        ' the +ELS text. A nonzero code with only unlisted bits, such as 128 or 2048, leaves the
        ' string empty and clears LblStatus.
        Dim msgtext1 As String
        msgtext1 = ""
        If code = 0 Then msgtext1 = msgtext1 & "正常終了."
        If code And 1 Then msgtext1 = msgtext1 & "CMP1による停止."
        If code And 2 Then msgtext1 = msgtext1 & "CMP2による停止."
        If code And 4 Then msgtext1 = msgtext1 & "CMP3による停止."
        If code And 8 Then msgtext1 = msgtext1 & "+ELSによる停止."
        If code And 16 Then msgtext1 = msgtext1 & "-ELSによる停止."
        If code And 32 Then msgtext1 = msgtext1 & "SVALMによる停止."
        If code And 64 Then msgtext1 = msgtext1 & "CSTPによる停止."
        If code And 256 Then msgtext1 = msgtext1 & "DLSによる停止."
        If code And 512 Then msgtext1 = msgtext1 & "ﾊﾝﾄﾞﾙﾊﾟﾙｽﾊﾞｯﾌｧｵｰﾊﾞｰﾌﾛｰ."
        If code And 1024 Then msgtext1 = msgtext1 & "通信ｴﾗｰによる停止."
        If code And 4096 Then msgtext1 = msgtext1 & "位置のｵｰﾊﾞﾗｲﾄﾞ失敗."
        If code And 24576 Then msgtext1 = msgtext1 & "同相ｴﾗｰ."
        LblStatus.Text = msgtext1
    End Function
End Class
