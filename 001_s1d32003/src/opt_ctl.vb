Option Strict Off
Option Explicit On 
Module opt_ctl
	
	Function o_rinp(ByVal hDev As Integer, ByRef inf As HMCT110INFO, ByRef wData As Short) As Integer
		Dim rtc As Integer
		Dim w As Short
		
		' Returns code.
		rtc = 0
		' dwAccessMode chooses between two address sets for the same input port.
		If inf.dwAccessMode <> 0 Then
			rtc = rtc Or mct110_rOptPortW(hDev, &H10S, w) ' IN1 D0-7 access
			wData = w And &HFFS
		Else
			rtc = rtc Or mct110_rOptPortW(hDev, &H200S, w) ' IN1 L access
			wData = w And &HFFS
		End If
		
		o_rinp = rtc
	End Function
	
	Function o_rout(ByVal hDev As Integer, ByRef inf As HMCT110INFO, ByRef wData As Short) As Integer
		Dim rtc As Integer
		Dim w As Short
		
		' Returns code.
		rtc = 0
		If inf.dwAccessMode <> 0 Then
			rtc = rtc Or mct110_rOptPortW(hDev, &H12S, w) ' OUT1 D0-3 access
			wData = w
		Else
			rtc = rtc Or mct110_rOptPortW(hDev, &H202S, w) ' OUT1 L access
			wData = w
		End If
		
		o_rout = rtc
	End Function
	
	''' <summary>
	''' wData is only read here, even though it is passed ByRef.
	''' </summary>
	Function o_wout(ByVal hDev As Integer, ByRef inf As HMCT110INFO, ByRef wData As Short) As Integer
		Dim rtc As Integer
		Dim w As Short
		
		' Returns code.
		rtc = 0
		If inf.dwAccessMode <> 0 Then
			rtc = rtc Or mct110_rOptPortW(hDev, &H12S, w) ' OUT1 D0-3 access
			' Only bits 0-3 of the current value survive, while every bit of wData passes through.
			' For example, reading &H00F5 with wData &H0001 writes &H0004.
			w = (w And &HFS) Xor wData
			rtc = rtc Or mct110_wOptPortW(hDev, &H12S, w) ' OUT1 D0-3 access
		Else
			rtc = rtc Or mct110_rOptPortW(hDev, &H202S, w) ' OUT1 L access
			w = w Xor wData
			rtc = rtc Or mct110_wOptPortW(hDev, &H202S, w) ' OUT1 L access
		End If
		
		o_wout = rtc
	End Function
End Module
