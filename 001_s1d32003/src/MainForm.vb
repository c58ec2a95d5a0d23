''' <summary>
''' Runs a Windows Forms panel that drives digital inputs and outputs through board and module calls
''' defined elsewhere. On load it opens every board listed in gHmct110Info, shows them in CmbAdr and
''' starts ReadTmr. The user must press BtnSysta to start system communication and list modules in
''' CmbMid, then press BtnCysta to start cyclic communication, which enables the module's 16 output
''' buttons and input labels; BtnCystp undoes that. Each ReadTmr tick repaints the board's own
''' inputs and outputs (read_opt) and the selected module's (read_dio), and the timer stops itself
''' on any error. Shared state links these steps: hDev and gHmct110Info2 pick the board, and g_mid
''' picks the module.
''' </summary>
Friend Class MainForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Default instance handed out by DefInstance. It is filled by the constructor, by the getter,
	''' or directly by the setter.
	''' </summary>
	Private Shared m_vb6FormDefInstance As MainForm
	''' <summary>
	''' True only while the DefInstance getter is constructing a form, so the constructor knows to
	''' register that form as the default.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	
	''' <summary>
	''' Registers this form as the default instance only if none exists yet. That happens either
	''' because DefInstance is building it, or because this form type declares the program's entry
	''' point.
	''' </summary>
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					' Main is declared in this class, so the form created by Main becomes the
					' default instance. Any exception from the reflection lookup is swallowed and
					' leaves no default set.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub
	
	''' <summary>
	''' Windows Forms needs the UI thread to be single-threaded apartment, so this attribute must
	''' stay on the entry point.
	''' </summary>
	<System.STAThread()> _
	Public Shared Sub Main()
		System.Windows.Forms.Application.Run(New MainForm())
	End Sub
	
	''' <summary>
	''' Lazily creates the default form, and creates a new one if the previous one was disposed. The
	''' flag is raised around the construction so the new form registers itself.
	''' </summary>
	Public Shared Property DefInstance() As MainForm
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New MainForm()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As MainForm)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	'************************************************************************/
	'/* File Name  :	S1D32003.fmb
	'/*----------------------------------------------------------------------*/
	'/*	Description:	MULTI HMG-DIOﾓｼﾞｭｰﾙｻﾝﾌﾟﾙﾌﾟﾛｸﾞﾗﾑ			*/
	'/*----------------------------------------------------------------------*/
	'/*	Attention  :	ご使用にあたっては既存のMULTI関数を呼出し       */
	'/*			ます.　　                                   */
	'/*			関数の詳細については「ＰＣＩ汎用入出力カードボード」*/
	'/*			ユーザーズ・マニュアル（製品添付のCD-ROMに格納）			*/
	'/*			をご参照下さい.						*/
	'/*----------------------------------------------------------------------*/
	'/*	History        :						*/
	'/*				  1995.  8.17   Ver.1.00	*/
	'************************************************************************/
	Private btnMoutArray(4) As System.Windows.Forms.Button
	''' <summary>
	''' The declared upper bounds are one higher than the last index filled in MainForm_Load (3, 7,
	''' 15, 15). Code that loops over these arrays must stop at those indices, or it will hit empty
	''' slots.
	''' </summary>
	Private lblMinArray(8) As System.Windows.Forms.Label
	Private btnLoutArray(16) As System.Windows.Forms.Button
	Private lblLinArray(16) As System.Windows.Forms.Label
	''' <summary>
	''' Runs the start-up sequence, then collects the designer buttons and labels into arrays so one
	''' handler can serve each group.
	''' </summary>
	Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'/********************/
		'/* 1.システム初期化 */
		'/********************/
		init_global() 	'/* 変数の初期化 */
		init_board() 	'/* デバイス情報の取得及びデバイスのオープン/初期化 */
		' init_disp reads gCnt and gHmct110Info and fills hMnt, so it must run after the two init
		' calls above. It also enables ReadTmr, so ticks begin once loading finishes.
		Call init_disp()                            '/* 各コントロールの初期化 */
		
		'/* 基本入出力コントロールにイベントを設定 */
		btnMoutArray(0) = BtnMOut0
		btnMoutArray(1) = BtnMOut1
		btnMoutArray(2) = BtnMOut2
		btnMoutArray(3) = BtnMOut3
		
		btnLoutArray(0) = BtnLOut0
		btnLoutArray(1) = BtnLOut1
		btnLoutArray(2) = BtnLOut2
		btnLoutArray(3) = BtnLOut3
		btnLoutArray(4) = BtnLOut4
		btnLoutArray(5) = BtnLOut5
		btnLoutArray(6) = BtnLOut6
		btnLoutArray(7) = BtnLOut7
		btnLoutArray(8) = BtnLOut8
		btnLoutArray(9) = BtnLOut9
		btnLoutArray(10) = BtnLOut10
		btnLoutArray(11) = BtnLOut11
		btnLoutArray(12) = BtnLOut12
		btnLoutArray(13) = BtnLOut13
		btnLoutArray(14) = BtnLOut14
		btnLoutArray(15) = BtnLOut15
		
		lblMinArray(0) = LblMIn0
		lblMinArray(1) = LblMIn1
		lblMinArray(2) = LblMIn2
		lblMinArray(3) = LblMIn3
		lblMinArray(4) = LblMIn4
		lblMinArray(5) = LblMIn5
		lblMinArray(6) = LblMIn6
		lblMinArray(7) = LblMIn7
		
		lblLinArray(0) = LblLIn0
		lblLinArray(1) = LblLIn1
		lblLinArray(2) = LblLIn2
		lblLinArray(3) = LblLIn3
		lblLinArray(4) = LblLIn4
		lblLinArray(5) = LblLIn5
		lblLinArray(6) = LblLIn6
		lblLinArray(7) = LblLIn7
		lblLinArray(8) = LblLIn8
		lblLinArray(9) = LblLIn9
		lblLinArray(10) = LblLIn10
		lblLinArray(11) = LblLIn11
		lblLinArray(12) = LblLIn12
		lblLinArray(13) = LblLIn13
		lblLinArray(14) = LblLIn14
		lblLinArray(15) = LblLIn15
		
		' Each button is also attached to a shared handler. That handler finds the channel from
		' the button's TabIndex, not from its position in these arrays.
		Dim i As Integer
		For i = 0 To 3
			AddHandler btnMoutArray(i).Click, AddressOf BtnMOut_Click
		Next
		
		For i = 0 To 15
			AddHandler btnLoutArray(i).Click, AddressOf BtnLOut_Click
		Next
	End Sub
	
	''' <summary>
	''' Closes the devices first, then End ends the process at once, without further form events.
	''' </summary>
	Private Sub MainForm_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		'/********************/
		'/* A.後処理         */
		'/********************/
		close_board()	'/* デバイスクローズ */
		End 	'/* プログラム終了 */
	End Sub
	
	''' <summary>
	''' inf_disp repoints hDev and gHmct110Info2 at the newly selected board, so later calls act on
	''' that board.
	''' </summary>
	Private Sub CmbAdr_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbAdr.SelectedIndexChanged
		Call inf_disp()		'/* デバイス情報の表示 */
	End Sub
	
	''' <summary>
	''' Keeps g_mid in step with the module chosen in the list. This also fires when BtnSysta_Click
	''' selects the first entry.
	''' </summary>
	Private Sub CmbMid_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbMid.SelectedIndexChanged
		g_mid = CmbMid.Text
	End Sub
	
	''' <summary>
	''' Starts system communication on the current board, then scans the local device table to fill
	''' CmbMid with module IDs. It only enables BtnCysta if at least one qualifying module is found.
	''' </summary>
	Private Sub BtnSysta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnSysta.Click
		Dim ret As Integer
		Dim i As Short
		Dim cnt As Short
		Dim dioCnt As Short
		Dim data_Renamed As Byte
		'/*******************************************/
		'/* ﾛｰｶﾙﾃﾞﾊﾞｲｽの初期化および情報の取得      */
		'/*******************************************/
		ret = m_strt_sys(hDev)
		If ret Then
			MsgBox("ｼｽﾃﾑ通信ｴﾗｰ(ｴﾗｰｺｰﾄﾞ:" & Hex(ret) & ")")
			Exit Sub
		End If
		
		CmbMid.Items.Clear()
		cnt = 0
		dioCnt = 0
		' Scans all 64 IDs in ascending order, so CmbMid lists modules from the smallest ID up. A
		' read error partway through exits and leaves the list partly filled, with BtnCysta
		' unchanged.
		For i = 0 To 64 - 1
			'/* ﾓｼﾞｭｰﾙの存在 */
			ret = mct110_rLclInfo(hDev, 0, i, data_Renamed)
			If ret Then
				MsgBox("ﾛｰｶﾙﾃﾞﾊﾞｲｽ情報読出しｴﾗｰ(ｴﾗｰｺｰﾄﾞ:" & Hex(ret) & ")")
				Exit Sub
			End If
			
			' Bit &H80 decides whether a module counts toward the limit of 32. Only counted
			' entries with bit &H8 clear are listed.
			If (data_Renamed And &H80) Then
				cnt = cnt + 1
				' Reaching a 33rd counted module aborts the scan. Entries already added stay in
				' CmbMid, and BtnCysta is not enabled.
				If cnt > 32 Then
					MsgBox("ﾓｼﾞｭｰﾙの数が多すぎます.")
					Exit Sub
				End If
				
				'/* ﾌﾟﾛｸﾞﾗﾑｿｰｽに記述されている、基本入出力モジュールが存在する場合 */
				If (data_Renamed And &H8) = 0 Then
					Call CmbMid.Items.Add(CStr(i))
					dioCnt = dioCnt + 1
				End If
			End If
		Next 
		
		' When modules were found, the first one is selected, which is the smallest ID because the
		' scan runs upward. That selection fires CmbMid_SelectedIndexChanged, which sets g_mid
		' before cyclic start is allowed.
		If dioCnt = 0 Then
			MsgBox("DIOﾓｼﾞｭｰﾙが接続されていません")
			Exit Sub
		Else
			'/**************************************************/
			'/* ｺﾝﾄﾛｰﾙの状態変更( ﾓｼﾞｭｰﾙIDは最も小さい数値を選択 )*/
			'/**************************************************/
			CmbMid.SelectedIndex = 0
			BtnCysta.Enabled = True
			Exit Sub
		End If
	End Sub
	
	''' <summary>
	''' Starts cyclic communication. On failure it lists the modules flagged in the cyclic error
	''' words. On success it locks the board choice and enables the module controls.
	''' </summary>
	Private Sub BtnCysta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnCysta.Click
		Dim ret As Integer
		Dim i As Short
		Dim data_Renamed As Short
		Dim errMsg As String
		
		'/*******************************************/
		'/* ｻｲｸﾘｯｸ通信開始 						*/
		'/*******************************************/
		ret = m_strt_cyc(hDev)
		If ret Then
			' The start error code is shown in decimal here, while the other handlers format
			' theirs with Hex.
			errMsg = "ｻｲｸﾘｯｸ通信開始ｴﾗｰ(ｴﾗｰｺｰﾄﾞ:" & CStr(ret) & ")"
			
			' Reads each of the four 16-bit error words, writes the same value back, and names
			' every set bit as a module ID of i + lp * 16. For example, bit 5 of word 2 reports
			' module 37.
			For lp As Short = 0 To 4 - 1
				ret = mct110_rLclCycErr(hDev, 0, lp, data_Renamed)
				ret = mct110_wLclCycErr(hDev, 0, lp, data_Renamed)
				
                For i = 0 To 15
					If data_Renamed And (2 ^ i) Then
						errMsg = errMsg & vbCrLf & "ﾓｼﾞｭｰﾙID:" & CStr(i + lp * 16)
					End If
				Next 
			Next 
			
			MsgBox(errMsg)
			Exit Sub
		Else
			'/*******************************************/
			'/* 選択ﾓｼﾞｭｰﾙIDの取得 					*/
			'/*******************************************/
			g_mid = CmbMid.Text
			
			'/*******************************************/
			'/* ｺﾝﾄﾛｰﾙの使用不可設定 					*/
			'/*******************************************/
			CmbAdr.Enabled = False
			' CmbAdr was just disabled so that hDev and gHmct110Info2 cannot change while cyclic
			' communication runs. BtnCystp becomes the only way out.
			BtnCysta.Enabled = False
			BtnCystp.Enabled = True
			
			'/*******************************************/
			'/* 各コントロールの使用可能に設定     	    */
			'/*******************************************/
			ctl_enbl(True)
			
			Exit Sub
		End If
	End Sub
	
	''' <summary>
	''' Stops cyclic communication. Only on success does it restore board selection and disable and
	''' clear the module controls. On failure the controls stay as they were.
	''' </summary>
	Private Sub BtnCystp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnCystp.Click
		Dim ret As Integer
		'/*******************************************/
		'/* ｻｲｸﾘｯｸ通信停止						*/
		'/*******************************************/
		ret = m_stop_cyc(hDev)
		If ret Then
			MsgBox("ｻｲｸﾘｯｸ通信停止ｴﾗｰ(ｴﾗｰｺｰﾄﾞ:" & Hex(ret) & ")")
			Exit Sub
		Else
			'/*******************************************/
			'/* ｺﾝﾄﾛｰﾙの使用可能設定 					*/
			'/*******************************************/
			CmbAdr.Enabled = True
			BtnCysta.Enabled = True
			BtnCystp.Enabled = False
			
			'/*******************************************/
			'/* 各コントロールの使用不可能に設定     	    */
			'/*******************************************/
			ctl_enbl(False)
			
			Exit Sub
		End If
	End Sub
	
	''' <summary>
	''' Writes a one-bit pattern to the board's general outputs. The channel comes from the clicked
	''' button's TabIndex, so the four buttons must keep tab indices 0 to 3.
	''' </summary>
	Private Sub BtnMOut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnMOut.Click
		Dim ret As Integer
		Dim index As Short = CType(eventSender, System.Windows.Forms.Button).TabIndex
		'/*******************************************/
		'/* 汎用出力書込み							*/
		'/*******************************************/
		ret = 0
		Dim data_Renamed As Short
		' Maps TabIndex to a single bit: 0 gives &H1 and 3 gives &H8. Any other TabIndex leaves
		' the value at 0.
		Select Case index
			Case 0
				data_Renamed = &H1
			Case 1
				data_Renamed = &H2
			Case 2
				data_Renamed = &H4
			Case 3
				data_Renamed = &H8
		End Select
		' Writes to the board chosen in CmbAdr, described by gHmct110Info2 and hDev, not to a
		' module. That is why these buttons work before cyclic communication starts.
		ret = o_wout(hDev, gHmct110Info2, data_Renamed)
		If ret Then
			MsgBox("ﾏｽﾀｰﾎﾞｰﾄﾞ汎用出力ｴﾗｰ(ｴﾗｰｺｰﾄﾞ:" & Hex(ret) & ")")
		End If
	End Sub
	
	''' <summary>
	''' Writes a one-bit pattern to output channel TabIndex (0 to 15) of module g_mid. The 16
	''' buttons must therefore keep tab indices 0 to 15.
	''' </summary>
	Private Sub BtnLOut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnLOut.Click
		Dim ret As Integer
		Dim index As Short = CType(eventSender, System.Windows.Forms.Button).TabIndex
		'/*******************************************/
		'/* デジタル出力書込み		                */
		'/*******************************************/
		ret = 0
		Dim data_Renamed As Short
		Select Case index
			Case 0
				data_Renamed = &H1
			Case 1
				data_Renamed = &H2
			Case 2
				data_Renamed = &H4
			Case 3
				data_Renamed = &H8
			Case 4
				data_Renamed = &H10
			Case 5
				data_Renamed = &H20
			Case 6
				data_Renamed = &H40
			Case 7
				data_Renamed = &H80
			Case 8
				data_Renamed = &H100
			Case 9
				data_Renamed = &H200
			Case 10
				data_Renamed = &H400
			Case 11
				data_Renamed = &H800
			Case 12
				data_Renamed = &H1000
			Case 13
				data_Renamed = &H2000
			Case 14
				data_Renamed = &H4000
			Case 15
				' Channel 15 uses the Short literal &H8000S, which holds -32768 in a signed Short.
				' Only the top bit is set, which is the bit pattern the write needs.
				data_Renamed = &H8000S
		End Select
		' /* 基本入出力ボード出力処理 */
		ret = d_outp(hDev, 0, g_mid, data_Renamed)
		If ret Then
			MsgBox("DIOﾓｼﾞｭｰﾙ出力ｴﾗｰ(ｴﾗｰｺｰﾄﾞ:" & Hex(ret) & ")")
		End If
	End Sub
	
	'/********************************************************************************/
	'/* ﾀｲﾏｰ設定時間(ms)経過時入出力データの表示処理                               */
	'/********************************************************************************/
	Private Sub ReadTmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReadTmr.Tick
		' Starts at 0, so after the Or with read_opt it holds only read_opt's result. Any nonzero
		' value from either read stops the timer.
		Dim ret As Integer
        '/* ﾏｽﾀｰﾎﾞｰﾄﾞ汎用入出力処理 */
        ret = ret Or read_opt()
        ' A board-level read failure is treated as fatal. Module controls are cleared, and the
        ' timer is switched off until the form is reloaded.
        If ret Then
            ctl_enbl(False)
            MsgBox("致命的なｴﾗｰが発生しました." & vbCrLf & "オプションポートが読めません.")
            ReadTmr.Enabled = False
            Exit Sub
        End If
        '/* 基本入出力処理 */
        ret = ret Or read_dio()
        ' By this point ret includes read_dio's flags. A status error flag there always sets
        ' CYC_COM_ERROR.
        If ret Then
            ctl_enbl(False)
            
            ' The per-module error list is built only when COM_OTHER_ERROR is in the combined
            ' result. Any other nonzero value disables the controls and stops the timer without a
            ' message.
            If (ret And COM_OTHER_ERROR) Then
                Dim errMsg As String = "ｻｲｸﾘｯｸ通信ｴﾗｰ"
                Dim data_Renamed As Short
                ' Same per-module listing as in BtnCysta_Click: each set bit i of word lp becomes
                ' module ID i + lp * 16, and each word is written back after reading.
                For lp As Short = 0 To 4 - 1
                    ret = mct110_rLclCycErr(hDev, 0, lp, data_Renamed)
                    ret = mct110_wLclCycErr(hDev, 0, lp, data_Renamed)
                    
                    For i As Short = 0 To 15
                        If data_Renamed And (2 ^ i) Then
                            errMsg = errMsg & vbCrLf & "ﾓｼﾞｭｰﾙID:" & CStr(i + lp * 16)
                        End If
                    Next i
                Next 

                errMsg = errMsg & vbCrLf & "ｻｲｸﾘｯｸ通信を停止しました"
                MsgBox(errMsg, MsgBoxStyle.OkOnly, "警告")
            End If

			' Stops polling for any module error, whether or not a message was shown. Nothing in
			' this file turns ReadTmr back on.
			ReadTmr.Enabled = False
			Exit Sub
        End If
	End Sub
	
	'/******************************************************************************/
	'/* 各コントロールの初期化                                                     */
	'/******************************************************************************/
    Public Function init_disp()
        '/* ﾊﾞｽ情報からｱﾄﾞﾚｽ一覧を作成 */
        Dim cnt As Integer
        ' Starts with every communication button and the module controls disabled. Only successful
        ' board set-up at the end enables BtnSysta and the timer.
        ctl_enbl(False)
        BtnSysta.Enabled = False
        BtnCysta.Enabled = False
        BtnCystp.Enabled = False
        ' Adds one CmbAdr entry per board, in gHmct110Info order. The list index therefore matches
        ' both gHmct110Info and hMnt, and inf_disp relies on that match.
        For cnt = 0 To gCnt - 1
            ' A nonzero dwAddressSpace labels the base address as I/O, and zero labels it as
            ' memory. For example, base &HD000 in I/O space shows as "I/O:D000".
            If gHmct110Info(cnt).dwAddressSpace Then
                CmbAdr.Items.Add("I/O:" & Hex(gHmct110Info(cnt).dwBaseAddress))
            Else
                CmbAdr.Items.Add("MEM:" & Hex(gHmct110Info(cnt).dwBaseAddress))
            End If
            
            Dim hMnt_pCnt As Integer
            ' If any board fails to open, the function exits here. BtnSysta and ReadTmr then stay
            ' disabled, and boards opened earlier keep their handles in hMnt.
            Dim ret As Integer = mct110_OpenMstBrd(hMnt_pCnt, gHmct110Info(cnt))
            If ret Then
                MsgBox("デバイスオープンできません.", MsgBoxStyle.OkCancel)
                Exit Function
            End If
            
            ' Each handle is initialised with m_init before it is stored. Later calls reach it
            ' only through hMnt, via hDev.
            Call m_init(hMnt_pCnt)
            hMnt(cnt) = hMnt_pCnt
        Next cnt
        
        '/* 先頭要素を選択 */
        CmbAdr.SelectedIndex = 0
        ' Setting SelectedIndex above already fires CmbAdr_SelectedIndexChanged. This call
        ' displays the information again and sets hDev before the timer is enabled.
        Call inf_disp()
        BtnSysta.Enabled = True
        ReadTmr.Enabled = True
    End Function
	'/******************************************************************************/
	'/* デバイス情報の表示                               　　                      */
	'/******************************************************************************/
    Public Function inf_disp()
        ' The index of the selected entry is used directly into gHmct110Info and hMnt. This relies
        ' on init_disp having added the entries in the same order.
        Dim CmbSin As Short = CmbAdr.SelectedIndex
        Dim adSpace, mode As String
        
        '/* ﾌﾟﾛｸﾞﾗﾑに記述されたデバイス情報をコピー */
        gHmct110Info2 = gHmct110Info(CmbSin)
        
        If gHmct110Info(CmbSin).dwAddressSpace Then
            adSpace = "I/O"
        Else
            adSpace = "MEM"
        End If
        
        ' A nonzero dwAccessMode is shown as "8byte", and zero as "512byte".
        If gHmct110Info(CmbSin).dwAccessMode Then
            mode = "8byte"
        Else
            mode = "512byte"
        End If
        
        LblInfo.Text = "*** デバイス情報 ***" & vbCrLf & "バス番号：       " & gHmct110Info(CmbSin).dwBusNumber & vbCrLf & "ベースアドレス： " & Hex(gHmct110Info(CmbSin).dwBaseAddress) & "h" & vbCrLf & "IRQ番号：        " & gHmct110Info(CmbSin).dwIrqNo & vbCrLf & "管理番号：       " & gHmct110Info(CmbSin).dwNumber & vbCrLf & "アドレス空間：   " & adSpace & vbCrLf & "使用空間モード： " & mode
        
        ' hDev is the handle every other handler and read passes, so changing the selection
        ' redirects all later I/O to this board.
        hDev = hMnt(CmbSin)
    End Function
	'/********************************************************************************/
	'/* 汎用入出力処理(ｶｰﾄﾞ)                                                         */
	'/********************************************************************************/
    Public Function read_opt() As Integer
        ' Reads the board's general input and output words and paints them. It returns the two
        ' call results Or-ed together, so the caller learns only that something failed, not which
        ' call.
        Dim ret As Integer = 0
        Dim data_Renamed As Short '/* 汎用入力データ */
        
        '// 汎用入力
        ret = ret Or o_rinp(hDev, gHmct110Info2, data_Renamed)
        ' Input bits 0 to 7 light LblMIn0 to LblMIn7. For example, &H05 turns LblMIn0 and LblMIn2
        ' lime and leaves the others white.
        If data_Renamed And &H1 Then
            LblMIn0.BackColor = System.Drawing.Color.Lime
        Else
            LblMIn0.BackColor = System.Drawing.Color.White
        End If
        
        If data_Renamed And &H2 Then
            LblMIn1.BackColor = System.Drawing.Color.Lime
        Else
            LblMIn1.BackColor = System.Drawing.Color.White
        End If
        
        If data_Renamed And &H4 Then
            LblMIn2.BackColor = System.Drawing.Color.Lime
        Else
            LblMIn2.BackColor = System.Drawing.Color.White
        End If
        
        If data_Renamed And &H8 Then
            LblMIn3.BackColor = System.Drawing.Color.Lime
        Else
            LblMIn3.BackColor = System.Drawing.Color.White
        End If
        
        If data_Renamed And &H10 Then
            LblMIn4.BackColor = System.Drawing.Color.Lime
        Else
            LblMIn4.BackColor = System.Drawing.Color.White
        End If
        
        If data_Renamed And &H20 Then
            LblMIn5.BackColor = System.Drawing.Color.Lime
        Else
            LblMIn5.BackColor = System.Drawing.Color.White
        End If
        
        If data_Renamed And &H40 Then
            LblMIn6.BackColor = System.Drawing.Color.Lime
        Else
            LblMIn6.BackColor = System.Drawing.Color.White
        End If
        
        If data_Renamed And &H80 Then
            LblMIn7.BackColor = System.Drawing.Color.Lime
        Else
            LblMIn7.BackColor = System.Drawing.Color.White
        End If
        
        '// 汎用出力
        ret = ret Or o_rout(hDev, gHmct110Info2, data_Renamed)

        ' The same variable is reused for the output word. Bits 0 to 3 colour BtnMOut0 to
        ' BtnMOut3, matching the bits BtnMOut_Click writes.
        If data_Renamed And &H1 Then
            BtnMOut0.BackColor = System.Drawing.Color.Lime
        Else
            BtnMOut0.BackColor = System.Drawing.SystemColors.Control
        End If
        
        If data_Renamed And &H2 Then
            BtnMOut1.BackColor = System.Drawing.Color.Lime
        Else
            BtnMOut1.BackColor = System.Drawing.SystemColors.Control
        End If
        
        If data_Renamed And &H4 Then
            BtnMOut2.BackColor = System.Drawing.Color.Lime
        Else
            BtnMOut2.BackColor = System.Drawing.SystemColors.Control
        End If
        
        If data_Renamed And &H8 Then
            BtnMOut3.BackColor = System.Drawing.Color.Lime
        Else
            BtnMOut3.BackColor = System.Drawing.SystemColors.Control
        End If
        
        ' The display is updated before this result is returned, so the labels change even when
        ' one of the reads reported an error.
        read_opt = ret
    End Function
	'/********************************************************************************/
	'/* ﾓｼﾞｭｰﾙの入出力処理                                                           */
	'/********************************************************************************/
	Public Function read_dio() As Integer
		' Reads the status word, clears and reports its error flag, and, when bit &H1000 is set,
		' paints module g_mid's input and output words. Otherwise it disables the module controls.
		Dim ret As Integer
		Dim data_Renamed As Short
		Dim stat As Short
		
		ret = 0
		
		'/* コマンドリジスタの読出し */
        ret = ret Or mct110_rCenMsts(hDev, 0, stat)
        If ret Then
            read_dio = ret
        End If
		
		'/*******************************************/
		'/* 基本入出力モジュールの入出力制御        */
		'/*******************************************/
		'/* ｼｽﾃﾑ状態レジスタのｴﾗｰフラグをチェック */
		If stat And &H8 Then
			'/* ｼｽﾃﾑ状態レジスタのｴﾗｰフラグをクリア */
			ret = mct110_wCenCmd(hDev, 0, &H3100)
			' Or-ing CYC_COM_ERROR makes ret nonzero whatever wCenCmd returned, so a set status
			' error flag always reaches the caller as an error.
			ret = ret Or CYC_COM_ERROR
			If ret Then
				read_dio = ret
			End If
		End If
		
		'/* ｻｲｸﾘｯｸｴﾗｰ確認 */
		If stat And &H1000 Then
			' Port offset 0 is read as the module's inputs. Bit n lights LblLIn n, so a value of
			' &H8001 lights LblLIn0 and LblLIn15.
			ret = ret Or mct110_rIoPortW(hDev, 0, g_mid, 0, data_Renamed)
			
			'// 汎用入力
			If data_Renamed And &H1 Then
				LblLIn0.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn0.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H2 Then
				LblLIn1.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn1.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H4 Then
				LblLIn2.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn2.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H8 Then
				LblLIn3.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn3.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H10 Then
				LblLIn4.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn4.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H20 Then
				LblLIn5.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn5.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H40 Then
				LblLIn6.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn6.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H80 Then
				LblLIn7.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn7.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H100 Then
				LblLIn8.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn8.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H200 Then
				LblLIn9.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn9.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H400 Then
				LblLIn10.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn10.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H800 Then
				LblLIn11.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn11.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H1000 Then
				LblLIn12.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn12.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H2000 Then
				LblLIn13.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn13.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H4000 Then
				LblLIn14.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn14.BackColor = System.Drawing.Color.White
			End If
			
			If data_Renamed And &H8000S Then
				LblLIn15.BackColor = System.Drawing.Color.Lime
			Else
				LblLIn15.BackColor = System.Drawing.Color.White
			End If
			
			' Port offset 2 is read as the module's outputs. Each bit colours the matching
			' BtnLOut, which is the same bit BtnLOut_Click writes for that button.
			ret = ret Or mct110_rIoPortW(hDev, 0, g_mid, 2, data_Renamed)
			
			'// 汎用出力
			If data_Renamed And &H1 Then
				BtnLOut0.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut0.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H2 Then
				BtnLOut1.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut1.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H4 Then
				BtnLOut2.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut2.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H8 Then
				BtnLOut3.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut3.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H10 Then
				BtnLOut4.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut4.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H20 Then
				BtnLOut5.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut5.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H40 Then
				BtnLOut6.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut6.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H80 Then
				BtnLOut7.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut7.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H100 Then
				BtnLOut8.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut8.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H200 Then
				BtnLOut9.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut9.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H400 Then
				BtnLOut10.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut10.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H800 Then
				BtnLOut11.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut11.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H1000 Then
				BtnLOut12.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut12.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H2000 Then
				BtnLOut13.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut13.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H4000 Then
				BtnLOut14.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut14.BackColor = System.Drawing.SystemColors.Control
			End If
			
			If data_Renamed And &H8000S Then
				BtnLOut15.BackColor = System.Drawing.Color.Lime
			Else
				BtnLOut15.BackColor = System.Drawing.SystemColors.Control
			End If
			
		Else
			' Without bit &H1000 the module controls are disabled and cleared, but ret is not
			' changed. The timer therefore keeps running and repaints once the bit returns.
			ctl_enbl(False)
			
		End If
		
		' Returns the Or of the status read, any error-flag clear, and both port reads. A nonzero
		' value makes ReadTmr_Tick stop polling.
		read_dio = ret
		
	End Function
	'/******************************************************************************/
	'/* 各コントロールの使用可/不可設定                                            */
	'/******************************************************************************/
    Public Function ctl_enbl(ByVal bFlag As Boolean)
        ' Enables or disables only the module's 16 output buttons and shows or hides its 16 input
        ' labels. The board's BtnMOut and LblMIn controls are never touched and stay active
        ' throughout.
        BtnLOut0.Enabled = bFlag
        BtnLOut1.Enabled = bFlag
        BtnLOut2.Enabled = bFlag
        BtnLOut3.Enabled = bFlag
        BtnLOut4.Enabled = bFlag
        BtnLOut5.Enabled = bFlag
        BtnLOut6.Enabled = bFlag
        BtnLOut7.Enabled = bFlag
        BtnLOut8.Enabled = bFlag
        BtnLOut9.Enabled = bFlag
        BtnLOut10.Enabled = bFlag
        BtnLOut11.Enabled = bFlag
        BtnLOut12.Enabled = bFlag
        BtnLOut13.Enabled = bFlag
        BtnLOut14.Enabled = bFlag
        BtnLOut15.Enabled = bFlag
        
        LblLIn0.Visible = bFlag
        LblLIn1.Visible = bFlag
        LblLIn2.Visible = bFlag
        LblLIn3.Visible = bFlag
        LblLIn4.Visible = bFlag
        LblLIn5.Visible = bFlag
        LblLIn6.Visible = bFlag
        LblLIn7.Visible = bFlag
        LblLIn8.Visible = bFlag
        LblLIn9.Visible = bFlag
        LblLIn10.Visible = bFlag
        LblLIn11.Visible = bFlag
        LblLIn12.Visible = bFlag
        LblLIn13.Visible = bFlag
        LblLIn14.Visible = bFlag
        LblLIn15.Visible = bFlag
        
        ' False compares equal to 0, so this branch runs when disabling. It resets every module
        ' colour, so stale lime states do not reappear when the controls are enabled again.
        If bFlag = 0 Then
            BtnLOut0.BackColor = System.Drawing.SystemColors.Control
            BtnLOut1.BackColor = System.Drawing.SystemColors.Control
            BtnLOut2.BackColor = System.Drawing.SystemColors.Control
            BtnLOut3.BackColor = System.Drawing.SystemColors.Control
            BtnLOut4.BackColor = System.Drawing.SystemColors.Control
            BtnLOut5.BackColor = System.Drawing.SystemColors.Control
            BtnLOut6.BackColor = System.Drawing.SystemColors.Control
            BtnLOut7.BackColor = System.Drawing.SystemColors.Control
            BtnLOut8.BackColor = System.Drawing.SystemColors.Control
            BtnLOut9.BackColor = System.Drawing.SystemColors.Control
            BtnLOut10.BackColor = System.Drawing.SystemColors.Control
            BtnLOut11.BackColor = System.Drawing.SystemColors.Control
            BtnLOut12.BackColor = System.Drawing.SystemColors.Control
            BtnLOut13.BackColor = System.Drawing.SystemColors.Control
            BtnLOut14.BackColor = System.Drawing.SystemColors.Control
            BtnLOut15.BackColor = System.Drawing.SystemColors.Control
            
            LblLIn0.BackColor = System.Drawing.SystemColors.Control
            LblLIn1.BackColor = System.Drawing.SystemColors.Control
            LblLIn2.BackColor = System.Drawing.SystemColors.Control
            LblLIn3.BackColor = System.Drawing.SystemColors.Control
            LblLIn4.BackColor = System.Drawing.SystemColors.Control
            LblLIn5.BackColor = System.Drawing.SystemColors.Control
            LblLIn6.BackColor = System.Drawing.SystemColors.Control
            LblLIn7.BackColor = System.Drawing.SystemColors.Control
            LblLIn8.BackColor = System.Drawing.SystemColors.Control
            LblLIn9.BackColor = System.Drawing.SystemColors.Control
            LblLIn10.BackColor = System.Drawing.SystemColors.Control
            LblLIn11.BackColor = System.Drawing.SystemColors.Control
            LblLIn12.BackColor = System.Drawing.SystemColors.Control
            LblLIn13.BackColor = System.Drawing.SystemColors.Control
            LblLIn14.BackColor = System.Drawing.SystemColors.Control
            LblLIn15.BackColor = System.Drawing.SystemColors.Control
        End If
    End Function
End Class
