' Holds the constants and shared state used by the device forms, plus helpers that open the first
' device found, shut it down, and turn a status code into readable text. hDev, g_cnt, gHmct110Info
' and gHmct110Info2 are shared with the form, which reads and writes them directly. IniDev fetches
' the device list and opens entry 0 into hDev. EndDev stops and turns off two axes before closing
' and always leaves hDev at -1. MntErrMsg decodes a bit-coded status into one message box, reading
' the per-module cyclic error words when that bit is set.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Module s1p10002Module
	
	'*---------------------------------------------------------------------------
	'/   <s1p10002.bas> Motionnet ﾃﾞﾊﾞｲｽｵｰﾌﾟﾝ/ｸﾛｰｽﾞｻﾝﾌﾟﾙ
	'*---------------------------------------------------------------------------
	'---- ローカル定数定義 ----------------------------------------------------
	
	Public Const MAX_BRD As Integer = 16
	Public Const MAX_MDL As Integer = 32
	Public Const BRD_ID As Integer = 0
	Public Const LINE_NO As Integer = 0
	Public Const MDL_NO1 As Integer = 0
	Public Const MDL_NO2 As Integer = 1
	' コールバックの要因を区別するための定数
	'---- フラグパターン ----
	' 応答なし
	Public Const NO_RESPONCE As Integer = &H1000000
	' CRCエラー
	Public Const CRC_ERROR As Integer = &H2000000
	' PMD設定エラー
	Public Const PMD_ERROR As Integer = &H3000000
	' 入力専用デバイスへのデータ送信を行った
	Public Const ILL_DATA_RECEPT As Integer = &H4000000
	' 応答データで受信バッファオーバーフロー
	Public Const DATA_BUF_OVERFLOW As Integer = &H5000000
	' 送信データなし
	Public Const SEND_NO_DATA As Integer = &H6000000
	
	'---- グローバル変数定義 --------------------------------------------------
	
	Public hDev As Integer
	''' <summary>
	''' Declared with MAX_BRD as the upper bound, so each array has 17 elements, indices 0 to 16.
	''' </summary>
	Public hMct(MAX_BRD) As Integer
	Public g_cnt As Integer
	''' <summary>
	''' Filled by h1px_GetDevInfo; g_cnt gives how many leading entries are valid.
	''' </summary>
	Public gHmct110Info(MAX_BRD) As hmct110.HMCT110INFO
	''' <summary>
	''' The entry passed to h1px_DevOpen, set by IniDev or by the form's selection.
	''' </summary>
	Public gHmct110Info2 As hmct110.HMCT110INFO
	Public g_mlt As Short
	
	'---- グローバル関数 ------------------------------------------------------
	'/*****************************************************************************
	' * 
	' *   Function Name: IniDev = Integer
	' *    Description : デバイス情報取得/オープン
	' *         Return : 0 正常終了
	' *                  負 異常終了
	'*****************************************************************************/
	Function IniDev() As Integer
		Dim retsts, ret As Integer
		retsts = 0
		' Returns -1 after showing the status in hex if the device list cannot be read.
		retsts = h1px_GetDevInfo(g_cnt, gHmct110Info(0))
		If retsts <> 0 Then
			MsgBox("デバイス情報が取得できません." & vbCrLf & "戻り値：" & Hex(retsts), MsgBoxStyle.OkOnly, "")
			IniDev = -1
			Exit Function
		End If
		' Always opens the first device in the list.
		gHmct110Info2 = gHmct110Info(0)
		retsts = h1px_DevOpen(hDev, gHmct110Info2)
		If retsts <> 0 Then
			MsgBox("デバイスオープンできません." & vbCrLf & "戻り値：" & Hex(retsts), MsgBoxStyle.OkOnly, "")
			' The handle is closed even after a failed open; that result is not checked and IniDev
			' returns -1 either way.
			ret = h1px_DevClose(hDev)
			IniDev = -1
		Else 
			IniDev = 0
		End If
	End Function
	'/*****************************************************************************
	' * 
	' *   Function Name: EndDev = Integer
	' *    Description : デバイスクローズ
	' *         Return : 0 正常終了
	' *                  負 異常終了
	'*****************************************************************************/
	Function EndDev() As Integer
		Dim retsts As Integer
		retsts = 0
		If hDev <> -1 Then
			' Statuses are ORed, so every step runs even after one fails, and any nonzero bit from
			' any step makes the result nonzero. Both units, last argument 0 then 1, are stopped
			' before their servos are turned off, and only then is the device closed.
			retsts = retsts Or h1px_QuickStop(hDev, 0, 0)
			retsts = retsts Or h1px_QuickStop(hDev, 0, 1)
			retsts = retsts Or h1px_SvOff(hDev, 0, 0)
			retsts = retsts Or h1px_SvOff(hDev, 0, 1)
			retsts = retsts Or h1px_DevClose(hDev)
			' Reset even when a step failed, so a later call does nothing.
			hDev = -1
		End If
		EndDev = retsts
	End Function
	'/*****************************************************************************
	' *
	' *   Function Name : MntErrMsg
	' *
	' *    Description : エラーメッセージを表示する
	' *
	' *         Return : なし
	' *
	'*****************************************************************************/
	Function MntErrMsg(ByVal code As Integer)
		Dim retsts As Integer
		Dim err_msg As String
		Dim mdl_no, bit_no As Short
		Dim rcsts As Short
		err_msg = ""
		
		' Each bit set in code adds one line, so several causes can be listed together. Bits 24 to
		' 26 are the exception: they hold one communication error number from 1 to 6. With no
		' known bit set, the message box is empty.
		If (code And NOT_FOUND) Then
			err_msg = err_msg & vbCrLf & "ﾃﾞﾊﾞｲｽが存在しない."
		End If
		If (code And ALREADY_OPENED) Then
			err_msg = err_msg & vbCrLf & "多重ｵｰﾌﾟﾝ."
		End If
		If (code And INSUFFICIENT_MEMORY) Then
			err_msg = err_msg & vbCrLf & "ﾒﾓﾘ不足."
		End If
		If (code And INVALID_HANDLE) Then
			err_msg = err_msg & vbCrLf & "無効なﾊﾝﾄﾞﾙ."
		End If
		If (code And NOT_READY) Then
			err_msg = err_msg & vbCrLf & "ﾃﾞﾊﾞｲｽの入出力ﾎﾟｰﾄ使用不能."
		End If
		If (code And ILLEGAL_DEVICE) Then
			err_msg = err_msg & vbCrLf & "ﾎﾞｰﾄﾞｺｰﾄﾞが読めない."
		End If
		If (code And ILLEGAL_PARAM) Then
			err_msg = err_msg & vbCrLf & "引数範囲外."
		End If
		If (code And MODULE_OVERCOUNT) Then
			err_msg = err_msg & vbCrLf & "ﾓｼﾞｭｰﾙの数が1ﾗｲﾝ33個以上."
		End If
		If (code And NO_LOCAL) Then
			err_msg = err_msg & vbCrLf & "ﾛｰｶﾙﾃﾞﾊﾞｲｽなし."
		End If
		If (code And CYC_COM_ERROR) Then
			' Before reading, the command value &H3100 is sent on LINE_NO, then each of the four
			' error words is read and the value read is written back.
			retsts = mct110_wCenCmd(hDev, LINE_NO, &H3100S)
			' Four words of 16 bits cover 64 module IDs, with ID = bit_no + mdl_no * 16; bit 5 of
			' word 2 gives ID 37.
			For mdl_no = 0 To 3
				retsts = mct110_rLclCycErr(hDev, LINE_NO, mdl_no, rcsts)
				retsts = mct110_wLclCycErr(hDev, LINE_NO, mdl_no, rcsts)
				For bit_no = 0 To (MAX_BRD - 1)
					If (rcsts And 2 ^ bit_no) Then
						' IDs are appended with no separator or line break and come before the
						' cyclic error line, as in "ﾓｼﾞｭｰﾙID:3ﾓｼﾞｭｰﾙID:17".
						err_msg = err_msg & "ﾓｼﾞｭｰﾙID:" & (bit_no + mdl_no * MAX_BRD)
					End If
				Next 
			Next 
			
			err_msg = err_msg & vbCrLf & "ｻｲｸﾘｯｸ通信ｴﾗｰ."
		End If
		If (code And CYC_COM_STOP) Then
			err_msg = err_msg & vbCrLf & "ｻｲｸﾘｯｸ通信停止中."
		End If
		If (code And DATA_COM_ERROR) Then
			err_msg = err_msg & vbCrLf & "ﾃﾞｰﾀ通信ｴﾗｰ."
		End If
		If (code And COM_OTHER_ERROR) Then
			err_msg = err_msg & vbCrLf & "その他の通信ｴﾗｰ."
		End If
		' Masking with &H7000000 keeps bits 24 to 26 as one number. For example, &H2000000 matches
		' only CRC_ERROR, and a field of 0 or 7 adds no line.
		If (code And &H7000000) = NO_RESPONCE Then
			err_msg = err_msg & vbCrLf & "ﾛｰｶﾙ無応答."
		End If
		If (code And &H7000000) = CRC_ERROR Then
			err_msg = err_msg & vbCrLf & "CRCｴﾗｰ."
		End If
		If (code And &H7000000) = PMD_ERROR Then
			err_msg = err_msg & vbCrLf & "PMD設定ｴﾗｰ."
		End If
		If (code And &H7000000) = ILL_DATA_RECEPT Then
			err_msg = err_msg & vbCrLf & "I/Oﾃﾞﾊﾞｲｽへﾃﾞｰﾀを送信した."
		End If
		If (code And &H7000000) = DATA_BUF_OVERFLOW Then
			err_msg = err_msg & vbCrLf & "受信ﾊﾞｯﾌｧｵｰﾊﾞﾌﾛｰ."
		End If
		If (code And &H7000000) = SEND_NO_DATA Then
			err_msg = err_msg & vbCrLf & "送信ﾃﾞｰﾀなし."
		End If
		If (code And ILL_ACCESS_COM) Then
			err_msg = err_msg & vbCrLf & "通信中の不正なｱｸｾｽ."
		End If
		If (code And SEND_DATA_NONUSE) Then
			err_msg = err_msg & vbCrLf & "未使用ﾃﾞﾊﾞｲｽにﾃﾞｰﾀ送信."
		End If
		' As an Integer, OTHER_ERROR is the sign bit, so any negative code adds this line.
		If (code And OTHER_ERROR) Then
			err_msg = err_msg & vbCrLf & "その他のｴﾗｰ."
		End If
		' Shown once with all collected lines; the text starts with a line break whenever any line
		' was added.
		MsgBox(err_msg, MsgBoxStyle.OkOnly, "Motionnet Error Message")
	End Function
	
End Module
