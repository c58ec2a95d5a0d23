' Declares the hmct110.dll entry points that the other modules call, the structure they exchange,
' and the return codes. Each function returns a 32-bit Integer code. Read functions hand back
' their value through a ByRef argument, and write functions take it ByVal. mct110_OpenMstBrd takes
' hDev ByRef, so it can write a handle back. Every other call that takes hDev receives it ByVal.
Option Strict Off
Option Explicit On 
Module hmct110
	
	''' <summary>
	''' A VB Structure has sequential layout, so these six 32-bit fields sit in declaration order at
	''' 4-byte steps, 24 bytes in all. Reordering or retyping them changes what the DLL reads.
	''' opt_ctl picks its port addresses by whether dwAccessMode is nonzero.
	''' </summary>
	Public Structure HMCT110INFO
		Dim dwBusNumber As Integer
		Dim dwBaseAddress As Integer
		Dim dwIrqNo As Integer
		Dim dwNumber As Integer
		Dim dwAddressSpace As Integer
		Dim dwAccessMode As Integer
	End Structure
	
	''' <summary>
	''' Each code is a distinct power of two, so codes combined with Or, as in g9002ctl, keep every
	''' flag. Test a flag with (rc And flag) &lt;&gt; 0 rather than with equality.
	''' </summary>
	Public Const NOT_FOUND As Integer = &H1
	Public Const ALREADY_OPENED As Integer = &H2
	Public Const INSUFFICIENT_MEMORY As Integer = &H4
	Public Const INVALID_HANDLE As Integer = &H8
	Public Const NOT_READY As Integer = &H10
	Public Const ILLEGAL_DEVICE As Integer = &H20
	Public Const ILLEGAL_PARAM As Integer = &H100
	''' <summary>
	''' These cycle and communication codes use bits 16 to 19, clear of the low device and parameter
	''' flags.
	''' </summary>
	Public Const CYC_COM_ERROR As Integer = &H10000
	Public Const CYC_COM_STOP As Integer = &H20000
	Public Const DATA_COM_ERROR As Integer = &H40000
	Public Const COM_OTHER_ERROR As Integer = &H80000
	''' <summary>
	''' &amp;H80000000 is the sign bit of a 32-bit Integer, so this value is negative (-2147483648)
	''' and a check such as rc &gt; 0 misses it.
	''' </summary>
	Public Const OTHER_ERROR As Integer = &H80000000

    ''' <summary>
    ''' A ByRef Integer passes a pointer to a 32-bit value that the DLL fills in, so count is read
    ''' after the call.
    ''' </summary>
    Public Declare Function mct110_GetMstBrdCount Lib "hmct110.dll" (ByRef count As Integer) As Integer
    ''' <summary>
    ''' hInfo is a single HMCT110INFO structure passed by reference together with count.
    ''' </summary>
    Public Declare Function mct110_GetMstBrdInfo Lib "hmct110.dll" (ByRef count As Integer, ByRef hInfo As HMCT110INFO) As Integer
    Public Declare Function mct110_OpenMstBrd Lib "hmct110.dll" (ByRef hDev As Integer, ByRef hInfo As HMCT110INFO) As Integer
    Public Declare Function mct110_CloseMstBrd Lib "hmct110.dll" (ByVal hDev As Integer) As Integer
    ''' <summary>
    ''' wLine is a 16-bit Short, and g9001ctl passes 0 for it in each call.
    ''' </summary>
    Public Declare Function mct110_rCenMsts Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByRef wSts As Short) As Integer
    Public Declare Function mct110_wCenCmd Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wCmd As Short) As Integer
    Public Declare Function mct110_rCenIsts Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByRef wSts As Short) As Integer
    Public Declare Function mct110_rCenBuf Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByRef wInBuf As Short) As Integer
    Public Declare Function mct110_wCenBuf Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wInBuf As Short) As Integer
    Public Declare Function mct110_rCenRFiFo Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByRef wReceive As Short) As Integer
    Public Declare Function mct110_wCenSFiFo Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wSend As Short) As Integer
    ''' <summary>
    ''' These local calls address a module by wMid or wMidPrm in addition to the line.
    ''' </summary>
    Public Declare Function mct110_rLclCycErr Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMidPrm As Short, ByRef wFlag As Short) As Integer
    Public Declare Function mct110_wLclCycErr Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMidPrm As Short, ByVal wFlag As Short) As Integer
    Public Declare Function mct110_rLclInfo Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByRef byData As Byte) As Integer
    Public Declare Function mct110_wLclInfo Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal byData As Byte) As Integer
    Public Declare Function mct110_rLclSetInt Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMidPrm As Short, ByRef wData As Short) As Integer
    Public Declare Function mct110_wLclSetInt Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMidPrm As Short, ByVal wData As Short) As Integer
    Public Declare Function mct110_rLclInt Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMidPrm As Short, ByRef wFlag As Short) As Integer
    Public Declare Function mct110_wLclInt Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMidPrm As Short, ByVal wFlag As Short) As Integer
    ''' <summary>
    ''' The B and W variants differ only in data width: B moves one Byte and W moves a 16-bit Short.
    ''' wPrtNo selects the port, and g9002ctl uses ports 0 and 2.
    ''' </summary>
    Public Declare Function mct110_rIoPortB Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal wPrtNo As Short, ByRef byData As Byte) As Integer
    Public Declare Function mct110_wIoPortB Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal wPrtNo As Short, ByVal byData As Byte) As Integer
    Public Declare Function mct110_rIoPortW Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal wPrtNo As Short, ByRef wData As Short) As Integer
    Public Declare Function mct110_wIoPortW Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal wPrtNo As Short, ByVal wData As Short) As Integer
    Public Declare Function mct110_rPclPort Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByRef byData As Byte) As Integer
    Public Declare Function mct110_wPclPort Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal byData As Byte) As Integer
    Public Declare Function mct110_rPclMsts Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByRef wSts As Short) As Integer
    Public Declare Function mct110_wPclCmd Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal wCmd As Short) As Integer
    ''' <summary>
    ''' The register calls carry a 32-bit dwReg, unlike the 16-bit port calls.
    ''' </summary>
    Public Declare Function mct110_rPclReg Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal wCmd As Short, ByRef dwReg As Integer) As Integer
    Public Declare Function mct110_wPclReg Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal wCmd As Short, ByVal dwReg As Integer) As Integer
    ''' <summary>
    ''' The Opt and Cen port calls take a raw wAdrs in place of line and module numbers. opt_ctl
    ''' reads and writes addresses &amp;H10, &amp;H12, &amp;H200 and &amp;H202 through the W forms.
    ''' </summary>
    Public Declare Function mct110_rOptPortB Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wAdrs As Short, ByRef byData As Byte) As Integer
    Public Declare Function mct110_rOptPortW Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wAdrs As Short, ByRef wData As Short) As Integer
    Public Declare Function mct110_wOptPortB Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wAdrs As Short, ByVal byData As Byte) As Integer
    Public Declare Function mct110_wOptPortW Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wAdrs As Short, ByVal wData As Short) As Integer
    Public Declare Function mct110_rCenPortW Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wAdrs As Short, ByRef wData As Short) As Integer
    Public Declare Function mct110_wCenPortW Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wAdrs As Short, ByVal wData As Short) As Integer

End Module
