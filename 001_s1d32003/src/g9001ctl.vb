Option Strict Off
Option Explicit On 
Module g9001ctl
	
	''' <summary>
	''' Because rc starts at 0 and is OR-ed once, the result is exactly the driver's return code for
	''' the &amp;H100 command.
	''' </summary>
	Function m_init(ByVal hDev As Integer) As Integer
		Dim rc As Integer
		
		rc = 0
		rc = rc Or mct110_wCenCmd(hDev, 0, &H100S)
		
		m_init = rc
	End Function
	
	Function m_strt_sys(ByVal hDev As Integer) As Integer
		Dim rc As Integer
		Dim w As Short
		Dim wCount As Short
		
		rc = 0
		rc = mct110_wCenCmd(hDev, 0, &H1000S)
		If rc <> 0 Then
			m_strt_sys = rc
			Exit Function
		End If
		w = 0
		wCount = 1000
		' w starts at 0, so the status is read at least once. The loop ends only when bit &H1
		' comes back set. wCount drops only on polls that show neither error bit, so the limit
		' counts polls, not time.
		Do While (w And &H1S) = 0
			rc = mct110_rCenMsts(hDev, 0, w)
			If rc <> 0 Then
				m_strt_sys = rc
				Exit Function
			End If
			If (w And &H10S) <> 0 Then
				m_strt_sys = DATA_COM_ERROR
				Exit Function
			ElseIf (w And &H40S) <> 0 Then 
				m_strt_sys = ILL_ACCESS_COM
				Exit Function
			Else
				System.Windows.Forms.Application.DoEvents()
				wCount = wCount - 1
			End If
			If wCount = 0 Then
				m_strt_sys = COM_OTHER_ERROR
				Exit Function
			End If
		Loop 
		m_strt_sys = 0
	End Function
	
	'  サイクルスタートコマンド実行
	Function m_strt_cyc(ByVal hDev As Integer) As Integer
		Dim rc As Integer
		Dim w As Short
		Dim w1 As Short
		Dim wCount As Short
		
		rc = 0
		rc = mct110_wCenCmd(hDev, 0, &H3000S)
		If rc <> 0 Then
			m_strt_cyc = rc
			Exit Function
		End If
		w = 0
		wCount = 1000
		Do While (w And &H1000S) = 0
			rc = mct110_rCenMsts(hDev, 0, w)
			If rc <> 0 Then
				m_strt_cyc = rc
				Exit Function
			End If
			System.Windows.Forms.Application.DoEvents()
			' When bit &H8 is seen, the code sends &H3100, the same command m_stop_cyc uses. It
			' discards that call's code so that the caller gets CYC_COM_ERROR.
			If (w And &H8S) <> 0 Then
				rc = mct110_wCenCmd(hDev, 0, &H3100S)
				m_strt_cyc = CYC_COM_ERROR
				Exit Function
			ElseIf (w And &H40S) <> 0 Then 
				rc = mct110_rCenIsts(hDev, 0, w1)
				If rc <> 0 Then
					m_strt_cyc = rc
					Exit Function
				End If
				' Only the top four bits of the second status word choose the outcome. For
				' example, w1 = &H1234 masks to &H1000 and ends the wait with 0. Any other top
				' nibble goes on to the next poll without counting down.
				If (w1 And &HF000S) = &H1000S Then
					Exit Do
				ElseIf (w1 And &HF000S) = &H3000S Then 
					m_strt_cyc = ILL_ACCESS_COM
					Exit Function
				ElseIf (w1 And &HF000S) = &H4000S Then 
					m_strt_cyc = SEND_DATA_NONUSE
					Exit Function
				End If
			Else
				System.Windows.Forms.Application.DoEvents()
				wCount = wCount - 1
			End If
			If wCount = 0 Then
				m_strt_cyc = COM_OTHER_ERROR
				Exit Function
			End If
		Loop 
		m_strt_cyc = 0
	End Function
	
	'  サイクルストップコマンド実行
	Function m_stop_cyc(ByVal hDev As Integer) As Integer
		Dim rc As Integer
		Dim w As Short
		Dim wCount As Short
		
		rc = 0
		rc = mct110_rCenMsts(hDev, 0, w)
		If rc <> 0 Then
			m_stop_cyc = rc
			Exit Function
		End If
		' If bit &H1000 is already clear, no command is sent and 0 is returned at once.
		If (w And &H1000S) <> 0 Then
			rc = mct110_wCenCmd(hDev, 0, &H3100S)
			If rc <> 0 Then
				m_stop_cyc = rc
				Exit Function
			End If
			rc = mct110_rCenMsts(hDev, 0, w)
			If rc <> 0 Then
				m_stop_cyc = rc
				Exit Function
			End If
			wCount = 1000
			Do While (w And &H1000S) <> 0
				rc = mct110_rCenMsts(hDev, 0, w)
				If rc <> 0 Then
					m_stop_cyc = rc
					Exit Function
				End If
				System.Windows.Forms.Application.DoEvents()
				wCount = wCount - 1
				' The count is checked before bit &H8, so on the 1000th poll a timeout is reported
				' even if that bit is also set.
				If wCount = 0 Then
					m_stop_cyc = COM_OTHER_ERROR
					Exit Function
				End If
				If (w And &H8S) <> 0 Then
					m_stop_cyc = CYC_COM_ERROR
					Exit Function
				End If
			Loop 
		End If
		m_stop_cyc = 0
	End Function
End Module
