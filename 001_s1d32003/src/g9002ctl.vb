' Gives word access to ports 0 and 2 of an I/O module, which is chosen by line wLno and module
' wMid. Each routine ORs the driver codes of its calls into one result instead of stopping at the
' first failure.
Option Strict Off
Option Explicit On 
Module g9002ctl
	
	Function d_init(ByVal hDev As Integer, ByVal wLno As Short, ByVal wMid As Short, ByVal wData As Short) As Integer
		Dim rc As Integer
		
		rc = 0
		rc = mct110_wIoPortW(hDev, wLno, wMid, 2, wData)
		
		d_init = rc
	End Function
	
	Function d_outp(ByVal hDev As Integer, ByVal wLno As Short, ByVal wMid As Short, ByVal wData As Short) As Integer
		Dim rc As Integer
		Dim w As Short
		
		rc = 0
		rc = mct110_rIoPortW(hDev, wLno, wMid, 2, w)
		' XOR toggles exactly the bits set in wData. For example, a port value of &H000F with
		' wData &H0003 becomes &H000C.
		w = w Xor wData
		rc = rc Or mct110_wIoPortW(hDev, wLno, wMid, 2, w)
		
		d_outp = rc
	End Function
	
	Function d_rprt(ByVal hDev As Integer, ByVal wLno As Short, ByVal wMid As Short, ByRef wInp As Short, ByRef wOut As Short) As Integer
		Dim rc As Integer
		Dim w As Short
		
		rc = 0
		' Port 0 is returned in wInp. Port 2, the port that d_init and d_outp write, is returned
		' in wOut.
		rc = mct110_rIoPortW(hDev, wLno, wMid, 0, w)
		wInp = w
		rc = rc Or mct110_rIoPortW(hDev, wLno, wMid, 2, w)
		wOut = w
		
		d_rprt = rc
	End Function
End Module
