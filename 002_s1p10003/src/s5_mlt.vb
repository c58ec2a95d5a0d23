' Drives two motion axes together as one group and shows their live status. On load, mltInit
' writes the interrupt flag bits, puts axes 0 and 1 in group GRP_NO and makes WritSta and WritStp
' calls for both axes; it then starts MltStsTmr, which polls every 100 ms. BtnStart writes each
' axis's mode, speed and target from the text boxes, starts the group and disables itself. Each
' tick sets a bit in gSts when an axis reports an error stop or a finished event, and the button
' comes back once both bits are set. Closing the form stops the timer, calls EndDev and shows a
' new s0_menu.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class s5_mlt
	Inherits System.Windows.Forms.Form

#Region "アップグレード ウィザードのサポート コード"
	Private Shared m_vb6FormDefInstance As s5_mlt
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns the shared form, creating a new one when none exists or the last one was disposed.
	''' m_InitializingDefInstance is True only while that constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As s5_mlt
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New s5_mlt()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As s5_mlt)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
       ''' <summary>
       ''' Bit mask of axes that have stopped since the last start: bit 0 is axis 0 and bit 1 is
       ''' axis 1. BtnStart clears it, and the timer resets it once it reaches &amp;H3.
       ''' </summary>
       Dim gSts As Short
       Dim gMid(2) As Short  '/* 軸のMTN№
       Dim gMidPrm(2) As Short '/* 軸の内部変数用のMTN№
       Dim gIntFlg(2) As Object    '/* 対象軸の割込ﾋﾞｯﾄ

       ''' <summary>
       ''' Both axes join this group in mltInit, so a single GrpAccStart or GrpStop call acts on
       ''' both axes.
       ''' </summary>
       Const GRP_NO As Short = 1
       Const MDL_NUM As Integer = 2
	''' <summary>
	''' Each tick handles pending interrupts first, then repaints both axes' indicators. Any nonzero
	''' return code shows the error, disables the timer and ends the tick, so polling stays off
	''' until the form is loaded again.
	''' </summary>
	Private Sub MltStsTmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MltStsTmr.Tick
		
		Dim sEvent(2) As Integer
		Dim sError(2) As Integer
		Dim wStp(2) As Short
		Dim wInt(2) As Short
		Dim Rtn As Integer
		Dim i As Short
		Dim bsts As Byte
		Dim lExSts As Integer
		Dim lCtr As Integer
		Dim lSpd As Integer
		
		Rtn = 0
		
		' mltInit sets both entries to 0, so both axes share one interrupt word. It is read and
		' written back once per tick, then tested against each axis's own flag.
		If gMidPrm(0) = gMidPrm(1) Then
			Rtn = hmct110.mct110_rLclInt(hDev, 0, gMidPrm(0), wInt(0))
			If Rtn <> 0 Then
                   MntErrMsg(Rtn)
				MltStsTmr.Enabled = False
				Exit Sub
			End If
			Rtn = hmct110.mct110_wLclInt(hDev, 0, gMidPrm(0), wInt(0))
			If Rtn <> 0 Then
                   MntErrMsg(Rtn)
				MltStsTmr.Enabled = False
				Exit Sub
			End If
			
			For i = 0 To 1
				' Axis 0's flag is 1 and axis 1's flag is 16. A word of 17, for example, handles
				' both axes in the same tick.
				If wInt(0) And gIntFlg(i) Then
					' Every nonzero result exits at once, so Rtn is 0 before each Or and ends up
					' holding just this call's result.
					Rtn = Rtn Or h1pxl1a.h1px_ReadMainSts(hDev, 0, gMid(i), wStp(i))
					If Rtn <> 0 Then
                           MntErrMsg(Rtn)
						MltStsTmr.Enabled = False
						Exit Sub
					End If
					
					' Bit &H4 of the main status leads to the error word. Bit &H8, tested below,
					' leads to the event word; a single status can trigger both.
					If wStp(i) And &H4 Then
						Rtn = Rtn Or h1pxl1a.h1px_ReadErrorSts(hDev, 0, gMid(i), sError(i))
						If Rtn <> 0 Then
                               MntErrMsg(Rtn)
							MltStsTmr.Enabled = False
							Exit Sub
						End If
						' The code passed to mltMsg is the whole error word, not the masked
						' one. mltMsg tests each bit, so a word with two or more bits set
						' shows each of their messages.
						If sError(i) And &H77FF Then
							Call mltMsg(sError(i), i)
							' Math.Pow(2, i) gives 1 for axis 0 and 2 for axis 1. An error word
							' with only bits outside &H77FF, such as &H800, sets no bit here.
							gSts = gSts Or Math.Pow(2, i)
						End If
					End If
					
					If wStp(i) And &H8 Then
						Rtn = Rtn Or h1pxl1a.h1px_ReadEventSts(hDev, 0, gMid(i), sEvent(i))
						If Rtn <> 0 Then
                               MntErrMsg(Rtn)
							MltStsTmr.Enabled = False
							Exit Sub
						End If
						' DoEvents lets other queued messages run before this wait ends,
						' such as button events; the timer waits meanwhile, so no tick enters
						' this handler again, and a close during the wait ends it without
						' using the closed device.
						MltStsTmr.Enabled = False
						' Polls the main status until bit &H8 clears, and only then marks the axis
						' as done.
						Do While wStp(i) And &H8
							Rtn = h1pxl1a.h1px_ReadMainSts(hDev, 0, gMid(i), wStp(i))
							If Rtn <> 0 Then
                                   MntErrMsg(Rtn)
								MltStsTmr.Enabled = False
								Exit Sub
							End If
                               System.Windows.Forms.Application.DoEvents()
							If hDev = -1 Then Exit Sub
						Loop 
						MltStsTmr.Enabled = True
						' The axis counts as done whatever the event word holds; only a set bit 0
						' also writes the completion text.
						gSts = gSts Or Math.Pow(2, i)
						If sEvent(i) And 1 Then
							Call mltMsg(0, i)
						End If
					End If
					' Once both axes have reported, for example 1 after axis 0 and then 3 after
					' axis 1, the start button is enabled again for the next run.
					If gSts = &H3 Then
						BtnStart.Enabled = True
						gSts = 0
					End If
				End If 
			Next 
		Else
			' Same handling as above, but each axis reads and writes back its own interrupt word
			' at gMidPrm(i).
			For i = 0 To 1
				Rtn = hmct110.mct110_rLclInt(hDev, 0, gMidPrm(i), wInt(i))
				If Rtn <> 0 Then
                       MntErrMsg(Rtn)
					MltStsTmr.Enabled = False
					Exit Sub
				End If
				Rtn = hmct110.mct110_wLclInt(hDev, 0, gMidPrm(i), wInt(i))
				If Rtn <> 0 Then
                       MntErrMsg(Rtn)
					MltStsTmr.Enabled = False
					Exit Sub
				End If
				If wInt(i) And gIntFlg(i) Then
					Rtn = Rtn Or h1pxl1a.h1px_ReadMainSts(hDev, 0, gMid(i), wStp(i))
					If Rtn <> 0 Then
                           MntErrMsg(Rtn)
						MltStsTmr.Enabled = False
						Exit Sub
					End If
					
					If wStp(i) And &H4 Then
						Rtn = Rtn Or h1pxl1a.h1px_ReadErrorSts(hDev, 0, gMid(i), sError(i))
						If Rtn <> 0 Then
                               MntErrMsg(Rtn)
							MltStsTmr.Enabled = False
							Exit Sub
						End If
						If sError(i) And &H77FF Then
							Call mltMsg(sError(i), i)
							gSts = gSts Or Math.Pow(2, i)
						End If
					End If
					
					If wStp(i) And &H8 Then
						Rtn = Rtn Or h1pxl1a.h1px_ReadEventSts(hDev, 0, gMid(i), sEvent(i))
						If Rtn <> 0 Then
                               MntErrMsg(Rtn)
							MltStsTmr.Enabled = False
							Exit Sub
						End If
						MltStsTmr.Enabled = False
						Do While wStp(i) And &H8
							Rtn = h1pxl1a.h1px_ReadMainSts(hDev, 0, gMid(i), wStp(i))
							If Rtn <> 0 Then
                                   MntErrMsg(Rtn)
								MltStsTmr.Enabled = False
								Exit Sub
							End If
                               System.Windows.Forms.Application.DoEvents()
							If hDev = -1 Then Exit Sub
						Loop 
						MltStsTmr.Enabled = True
						gSts = gSts Or Math.Pow(2, i)
						If sEvent(i) And 1 Then
							Call mltMsg(0, i)
						End If
					End If
					If gSts = &H3 Then
						BtnStart.Enabled = True
						gSts = 0
					End If
				End If 
			Next 
		End If
		' The indicator refresh runs on every tick, whether or not an interrupt was pending.
		' Extended-status bits &H20, &H40 and &H80 turn the Alm, Pel and Mel labels red.
		Rtn = Rtn Or h1pxl1a.h1px_ReadExSts(hDev, 0, gMid(0), lExSts)
		If Rtn <> 0 Then
               MntErrMsg(Rtn)
			MltStsTmr.Enabled = False
			Exit Sub
		End If
		
		
		If lExSts And &H20 Then
			LblAlm0.BackColor = System.Drawing.Color.Red
		Else
			LblAlm0.BackColor = System.Drawing.Color.White
		End If
		
		If lExSts And &H40 Then
			LblPel0.BackColor = System.Drawing.Color.Red
		Else
			LblPel0.BackColor = System.Drawing.Color.White
		End If
		
		If lExSts And &H80 Then
			LblMel0.BackColor = System.Drawing.Color.Red
		Else
			LblMel0.BackColor = System.Drawing.Color.White
		End If
		
		Rtn = Rtn Or h1pxl1a.h1px_ReadOutp(hDev, 0, gMid(0), bsts)
		' Bit 0 of the output byte shows the servo-on state in lime. OptSvon0 and OptSvon1 test
		' the same bit to decide which way to switch.
		If bsts And 1 Then
			LblSvon0.BackColor = System.Drawing.Color.Lime
		Else
			LblSvon0.BackColor = System.Drawing.Color.White
		End If
		
		' Reads counter 1 of the axis; the value is shown as a decimal string.
		Rtn = Rtn Or h1pxl1a.h1px_ReadCtr(hDev, 0, gMid(0), 1, lCtr)
		If Rtn <> 0 Then
               MntErrMsg(Rtn)
			MltStsTmr.Enabled = False
			Exit Sub
		End If
		
		LblCtr0.Text = CStr(lCtr)
		
		Rtn = Rtn Or h1pxl1a.h1px_ReadSpd(hDev, 0, gMid(0), lSpd)
		If Rtn <> 0 Then
               MntErrMsg(Rtn)
			MltStsTmr.Enabled = False
			Exit Sub
		End If
		
		LblSpd0.Text = CStr(lSpd)
		
		Rtn = Rtn Or h1pxl1a.h1px_ReadExSts(hDev, 0, gMid(1), lExSts)
		If Rtn <> 0 Then
               MntErrMsg(Rtn)
			MltStsTmr.Enabled = False
			Exit Sub
		End If
		
		If lExSts And &H20 Then
			LblAlm1.BackColor = System.Drawing.Color.Red
		Else
			LblAlm1.BackColor = System.Drawing.Color.White
		End If
		
		If lExSts And &H40 Then
			LblPel1.BackColor = System.Drawing.Color.Red
		Else
			LblPel1.BackColor = System.Drawing.Color.White
		End If
		
		If lExSts And &H80 Then
			LblMel1.BackColor = System.Drawing.Color.Red
		Else
			LblMel1.BackColor = System.Drawing.Color.White
		End If
		
		Rtn = Rtn Or h1pxl1a.h1px_ReadOutp(hDev, 0, gMid(1), bsts)
		If bsts And 1 Then
			LblSvon1.BackColor = System.Drawing.Color.Lime
		Else
			LblSvon1.BackColor = System.Drawing.Color.White
		End If
		
		Rtn = Rtn Or h1pxl1a.h1px_ReadCtr(hDev, 0, gMid(1), 1, lCtr)
		If Rtn <> 0 Then
               MntErrMsg(Rtn)
			MltStsTmr.Enabled = False
			Exit Sub
		End If
		
		LblCtr1.Text = CStr(lCtr)
		
		Rtn = Rtn Or h1pxl1a.h1px_ReadSpd(hDev, 0, gMid(1), lSpd)
		If Rtn <> 0 Then
               MntErrMsg(Rtn)
			MltStsTmr.Enabled = False
			Exit Sub
		End If
		
		LblSpd1.Text = CStr(lSpd)
		
	End Sub
	
	
	''' <summary>
	''' If mltInit fails, the handler exits before the timer is enabled, so no status polling
	''' happens for this form.
	''' </summary>
	Private Sub s5_mlt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim Rtn As Integer
		
		Rtn = mltInit
		If Rtn Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
		
		ChkEls0.CheckState = False
		ChkEls1.CheckState = False
		ChkAlm0.CheckState = False
		ChkAlm1.CheckState = False
		
		TxtRMV0.Text = "10000"
		TxtRMV1.Text = "10000"
		' The MaxLength limits cap what can be typed, but BtnStart still passes whatever Val makes
		' of the text.
		TxtRMV0.MaxLength = 8 '/*移動量の入力桁数が8桁
		TxtRMV1.MaxLength = 8
		
		TxtRFH0.Text = "4000"
		TxtRFH1.Text = "4000"
		TxtRFH0.MaxLength = 5 '/*動作速度の入力桁数が5桁
		TxtRFH1.MaxLength = 5
		
		' The interval is set just after enabling; 100 ms applies from that point on.
		MltStsTmr.Enabled = True
		MltStsTmr.Interval = 100
		
	End Sub
	
	
	''' <summary>
	''' The timer is stopped before EndDev so that no tick uses the device after it is closed.
	''' </summary>
	Private Sub s5_mlt_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		
		Dim menu As s0_menu
		menu = New s0_menu
		MltStsTmr.Enabled = False
           EndDev()
           menu.Show()

       End Sub

       ''' <summary>
       ''' Steps run in a fixed order: operation mode &amp;H41 for both axes, then speed, then
       ''' position, then the group start. A failure stops the sequence part-way, leaving the
       ''' earlier writes in place and the button enabled.
       ''' </summary>
       Private Sub BtnStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnStart.Click
		Dim lPrm As Integer
		Dim Rtn As Integer
		
		Rtn = h1pxl1a.h1px_WritOpeMode(hDev, 0, 0, &H41)
		If Rtn <> 0 Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
		Rtn = h1pxl1a.h1px_WritOpeMode(hDev, 0, 1, &H41)
		If Rtn <> 0 Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
		
		' Val reads leading digits and ignores the rest: "4000" gives 4000, "12ab" gives 12, and
		' empty or non-numeric text gives 0.
		lPrm = Val(TxtRFH0.Text)
		Rtn = h1pxl1a.h1px_WritFHSpd(hDev, 0, 0, lPrm)
		If Rtn <> 0 Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
		lPrm = Val(TxtRFH1.Text)
		Rtn = h1pxl1a.h1px_WritFHSpd(hDev, 0, 1, lPrm)
		If Rtn <> 0 Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
		
		lPrm = Val(TxtRMV0.Text)
		Rtn = h1pxl1a.h1px_WritPos(hDev, 0, 0, lPrm)
		If Rtn <> 0 Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
		lPrm = Val(TxtRMV1.Text)
		Rtn = h1pxl1a.h1px_WritPos(hDev, 0, 1, lPrm)
		If Rtn <> 0 Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
		
		' A single group start sets both axes moving, because mltInit put both in GRP_NO.
		Rtn = h1pxl1a.h1px_GrpAccStart(hDev, 0, GRP_NO)
		If Rtn <> 0 Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
		
		' Clears the completion mask and the status texts. The timer enables the button again only
		' after both axes report a stop or an event.
		gSts = 0
		BtnStart.Enabled = False
		LblStatus0.Text = ""
		LblStatus1.Text = ""
		
	End Sub
	
	
	''' <summary>
	''' Requests a stop for the whole group; the button itself is re-enabled later by the timer when
	''' both axes report.
	''' </summary>
	Private Sub BtnStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnStop.Click
		
		Dim Rtn As Integer
		
		Rtn = h1pxl1a.h1px_GrpStop(hDev, 0, GRP_NO)
		If Rtn Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
	End Sub
	
	''' <summary>
	''' Acts as a toggle: if output bit 0 is set, the servo is switched off, otherwise it is
	''' switched on.
	''' </summary>
	Private Sub OptSvon0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptSvon0.Click
		
		Dim Rtn As Integer
		Dim bsts As Byte
		
		Rtn = h1pxl1a.h1px_ReadOutp(hDev, 0, gMid(0), bsts)
		If bsts And 1 Then
			Rtn = h1pxl1a.h1px_SvOff(hDev, 0, gMid(0))
		Else
			Rtn = h1pxl1a.h1px_SvOn(hDev, 0, gMid(0))
		End If
		
		If Rtn <> 0 Then
               MntErrMsg(Rtn)
		End If
	End Sub
	
	
	Private Sub OptSvon1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptSvon1.Click
		
		Dim Rtn As Integer
		Dim bsts As Byte
		
		Rtn = h1pxl1a.h1px_ReadOutp(hDev, 0, gMid(1), bsts)
		If bsts And 1 Then
			Rtn = h1pxl1a.h1px_SvOff(hDev, 0, gMid(1))
		Else
			Rtn = h1pxl1a.h1px_SvOn(hDev, 0, gMid(1))
		End If
		
		If Rtn Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
		
	End Sub
	
	''' <summary>
	''' A checked box passes 1 and an unchecked box passes 0 as the fourth argument, and the caption
	''' changes to "A" or "B" to match. The alarm check boxes below follow the same pattern with
	''' SetSvAlm.
	''' </summary>
	Private Sub ChkXels_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkEls0.CheckedChanged
		
		Dim Rtn As Integer
		
		If ChkEls0.CheckState Then
			Rtn = h1pxl1a.h1px_SetEls(hDev, 0, gMid(0), 1, 0)
			ChkEls0.Text = "A"
		Else
			Rtn = h1pxl1a.h1px_SetEls(hDev, 0, gMid(0), 0, 0)
			ChkEls0.Text = "B"
		End If
		If Rtn Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
	End Sub
	
	Private Sub ChkYels_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkEls1.CheckedChanged
		
		Dim Rtn As Integer
		
		If ChkEls1.CheckState Then
			Rtn = h1pxl1a.h1px_SetEls(hDev, 0, gMid(1), 1, 0)
			ChkEls1.Text = "A"
		Else
			Rtn = h1pxl1a.h1px_SetEls(hDev, 0, gMid(1), 0, 0)
			ChkEls1.Text = "B"
		End If
		If Rtn Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
	End Sub
	
	
	Private Sub ChkXalm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAlm0.CheckedChanged
		
		Dim Rtn As Integer
		
		If ChkAlm0.CheckState Then
			Rtn = h1pxl1a.h1px_SetSvAlm(hDev, 0, gMid(0), 1, 0)
			ChkAlm0.Text = "A"
		Else
			Rtn = h1pxl1a.h1px_SetSvAlm(hDev, 0, gMid(0), 0, 0)
			ChkAlm0.Text = "B"
		End If
		If Rtn Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
	End Sub
	
	Private Sub ChkYalm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAlm1.CheckedChanged
		
		Dim Rtn As Integer
		
		If ChkAlm1.CheckState Then
			Rtn = h1pxl1a.h1px_SetSvAlm(hDev, 0, gMid(1), 1, 0)
			ChkAlm1.Text = "A"
		Else
			Rtn = h1pxl1a.h1px_SetSvAlm(hDev, 0, gMid(1), 0, 0)
			ChkAlm1.Text = "B"
		End If
		If Rtn Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
	End Sub
	
	''' <summary>
	''' Writes to the axis counter; the next timer tick shows the new value in the counter label.
	''' </summary>
	Private Sub BtnClr0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClr0.Click
		
		Dim Rtn As Integer
		
		Rtn = h1pxl1a.h1px_WritCtr(hDev, 0, gMid(0), 0, 1)
		If Rtn Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
	End Sub
	
	Private Sub BtnClr1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClr1.Click
		
		Dim Rtn As Integer
		
		Rtn = h1pxl1a.h1px_WritCtr(hDev, 0, gMid(1), 0, 1)
		If Rtn Then
               MntErrMsg(Rtn)
			Exit Sub
		End If
	End Sub
	
	''' <summary>
	''' Returns the first nonzero code from the setup calls, or the result of the last call. The
	''' Load handler treats any nonzero result as a failure.
	''' </summary>
	Function mltInit()
		
		Dim Rtn As Integer
		
		Rtn = 0
		gSts = 0
		gMid(0) = 0
		gMid(1) = 1
		
		gIntFlg(0) = CShort(1)
		gIntFlg(1) = CShort(16) '/*ポイント16
		
		' Both entries share the value 0, which selects the single combined interrupt write below
		' and the shared-word path in the timer.
		gMidPrm(0) = 0
		gMidPrm(1) = 0
		
		If gMidPrm(0) = gMidPrm(1) Then
               ' The two axis flags are merged into one mask, 1 Or 16 = 17, and written once for
               ' the shared interrupt source.
               Dim flg As Short = (gIntFlg(0) Or gIntFlg(1))
               Rtn = hmct110.mct110_wLclSetInt(hDev, 0, gMidPrm(0), flg)

		Else
               Rtn = hmct110.mct110_wLclSetInt(hDev, 0, gMidPrm(0), gIntFlg(0))
               ' In the per-axis case the two return codes are ORed, so a failure in either call
               ' makes Rtn nonzero.
               Rtn = Rtn Or hmct110.mct110_wLclSetInt(hDev, 0, gMidPrm(1), gIntFlg(1))
		End If
		
		If Rtn Then
               mltInit = Rtn
			Exit Function
		End If
		
		Rtn = h1pxl1a.h1px_SetGroup(hDev, 0, 0, GRP_NO)
		If Rtn Then
               mltInit = Rtn
			Exit Function
		End If
		Rtn = h1pxl1a.h1px_SetGroup(hDev, 0, 1, GRP_NO)
		If Rtn Then
               mltInit = Rtn
			Exit Function
		End If
		
		Rtn = h1pxl1a.h1px_WritSta(hDev, 0, 0, 1, 0)
		If Rtn Then
               mltInit = Rtn
			Exit Function
		End If
		Rtn = h1pxl1a.h1px_WritSta(hDev, 0, 1, 1, 0)
		If Rtn Then
               mltInit = Rtn
			Exit Function
		End If
		
		Rtn = h1pxl1a.h1px_WritStp(hDev, 0, 0, 1, 1, 0)
		If Rtn Then
               mltInit = Rtn
			Exit Function
		End If
		Rtn = h1pxl1a.h1px_WritStp(hDev, 0, 1, 1, 1, 0)
           mltInit = Rtn

       End Function
	
	''' <summary>
	''' Turns a stop code into text for the status label of axis wAx, a message for each bit set.
	''' Codes with no listed bit give an empty text, and wAx values other than 0 and 1 change
	''' nothing.
	''' </summary>
	Function mltMsg(code As Integer, wAx As Short)
		
		Dim msg As String
		
		msg = ""
		
		' Code 0 is the only value that produces the normal-completion text; the timer passes 0
		' when bit 0 of an axis's event word is set.
		If code = 0 Then
			msg = msg & "正常終了."
		End If
		
		If code And 1 Then
			msg = msg & "CMP1による停止."
		End If
		
		If code And 2 Then
			msg = msg & "CMP2による停止."
		End If
		
		If code And 4 Then
			msg = msg & "CMP3による停止."
		End If
		
		If code And 8 Then
			msg = msg & "+ELSによる停止."
		End If
		
		If code And 16 Then
			msg = msg & "-ELSによる停止."
		End If
		
		If code And 32 Then
			msg = msg & "SVALMによる停止."
		End If
		
		If code And 64 Then
			msg = msg & "CSTPによる停止."
		End If
		
		If code And 256 Then
			msg = msg & "DLSによる停止."
		End If
		
		If code And 512 Then
			msg = msg & "ﾊﾝﾄﾞﾙﾊﾟﾙｽﾊﾞｯﾌｧｵｰﾊﾞｰﾌﾛｰ."
		End If
		
		If code And 1024 Then
			msg = msg & "通信ｴﾗｰによる停止."
		End If
		
		If code And 4096 Then
			msg = msg & "位置のｵｰﾊﾞﾗｲﾄﾞ失敗."
		End If
		
		' 24576 is &H6000, so this text appears if either bit 13 or bit 14 is set. For example,
		' 8192 alone gives "同相ｴﾗｰ.".
		If code And 24576 Then
			msg = msg & "同相ｴﾗｰ."
		End If
		
		' The label is overwritten, not appended to, so each call replaces any earlier message for
		' that axis.
		Select Case wAx
			Case 0
				LblStatus0.Text = msg
			Case 1
				LblStatus1.Text = msg
		End Select
		
	End Function
End Class
