' Lets the user list the Motionnet devices found, pick one by base address, open it to show its
' handle and details, and close it again. BtnDevInf_Click fills the shared gHmct110Info array and
' count g_cnt and lists one combo entry per device in array order, so CmbAdr_SelectedIndexChanged
' can copy the chosen entry into gHmct110Info2 by index. BtnDevOpn_Click opens that entry into the
' shared hDev, and BtnDevCls_Click or closing the form releases it, with -1 in hDev meaning no
' open device. The enabled states of the buttons and combo force the order info, then open, then
' close. DefInstance keeps one shared form instance, recreated once the previous one is disposed.
Partial Friend Class s1_dev
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		' The first instance becomes the shared default only if none exists yet: the DefInstance
		' getter sets its flag around New so that instance registers itself, and otherwise only
		' the program's start-up form type registers itself.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Any exception from the reflection lookup is ignored, and no default instance is
				' set.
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
#Region "s1_devのアップグレードされたデフォルト インスタンス "
	Private Shared m_vb6FormDefInstance As s1_dev
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As s1_dev
		Get
			' A disposed form cannot be shown again, so a fresh one replaces it.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New s1_dev
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As s1_dev)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
	'----------------------------------------------------------------
	' s1_dev.frm
	' Motionnet ﾃﾞﾊﾞｲｽｵｰﾌﾟﾝ/ｸﾛｰｽﾞｻﾝﾌﾟﾙ
	'----------------------------------------------------------------
	' /*---- フォームロード処理 --------------------------------------------------*/
	Private Sub s1_dev_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		DefInstance.Text = "Motionnet ﾃﾞﾊﾞｲｽｵｰﾌﾟﾝ/ｸﾛｰｽﾞｻﾝﾌﾟﾙ"
		CmbAdr.Text = ""
	End Sub
	' /*---- フォームイベント処理 ------------------------------------------------*/
	Private Sub s1_dev_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		
		Dim menu As s0_menu
		menu = New s0_menu
		
		' hDev is -1 when nothing is open, so a device still open is closed here before the menu
		' form returns.
		If hDev <> -1 Then
			Dim retsts As Integer
			retsts = h1px_DevClose(hDev)
		End If
		
		' A new menu form is created and shown each time this form closes.
		menu.Show()
	End Sub
	
	' /*---- ボタン処理 ---------------------------------------------------------*/
	
	Private Sub BtnDevInf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnDevInf.Click
		Dim retsts, i As Integer
		
		retsts = 0
		' The loop below reads g_cnt entries of gHmct110Info starting at index 0.
		retsts = h1px_GetDevInfo(g_cnt, gHmct110Info(0))
		If retsts <> 0 Then
			MsgBox("デバイス情報が取得できません." & vbCrLf & "戻り値：" & Hex(retsts), MsgBoxStyle.OKOnly, "")
			Exit Sub
		End If
		' The first device is preselected, so Open works without touching the combo.
		gHmct110Info2 = gHmct110Info(0)
		
		CmbAdr.Items.Clear()
		For i = 0 To g_cnt - 1
			' A nonzero dwAddressSpace is listed as I/O space, zero as memory; a base address of
			' &H1000 in I/O space shows as "I/O:1000".
			If gHmct110Info(i).dwAddressSpace Then
				CmbAdr.Items.Add("I/O:" & Hex(gHmct110Info(i).dwBaseAddress)) 
			Else 
				CmbAdr.Items.Add("MEM:" & Hex(gHmct110Info(i).dwBaseAddress)) 
			End If
		Next 
		CmbAdr.Text = CmbAdr.Items.Item(0)
		
		BtnDevOpn.Enabled = True
		BtnDevInf.Enabled = False
		CmbAdr.Enabled = True
	End Sub
	
	Private Sub BtnDevOpn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnDevOpn.Click
		Dim ret As Integer
		Dim lbl_hndl As String
		Dim lbl_dev As String
		Dim wk_msg As String
		
		' On success hDev holds the new handle, which BtnDevCls_Click and FormClosed later close.
		ret = h1px_DevOpen(hDev, gHmct110Info2)
		If ret <> 0 Then
			MsgBox("デバイスオープンできません." & vbCrLf & "戻り値：" & Hex(ret), MsgBoxStyle.OKOnly, "")
			Exit Sub
		End If
		
		lbl_hndl = Hex(hDev)
		
		' Left-pads the hex handle to eight digits: hDev = &H1A3 gives "1A3", 8 - 3 = 5, so
		' "000001A3". At eight digits no case matches and the text is unchanged.
		Select Case (8 - Len(lbl_hndl))
			Case 1
				lbl_hndl = "0" & lbl_hndl
			Case 2
				lbl_hndl = "00" & lbl_hndl
			Case 3
				lbl_hndl = "000" & lbl_hndl
			Case 4
				lbl_hndl = "0000" & lbl_hndl
			Case 5
				lbl_hndl = "00000" & lbl_hndl
			Case 6
				lbl_hndl = "000000" & lbl_hndl
			Case 7
				lbl_hndl = "0000000" & lbl_hndl
		End Select
		LblHndl.Text = "デバイスハンドル：" & lbl_hndl & "h"
		
		If gHmct110Info2.dwAddressSpace Then
			wk_msg = "I/O"
		Else 
			wk_msg = "MEM"
		End If
		' A nonzero dwAccessMode is shown as the 8-byte mode, zero as the 512-byte mode.
		If gHmct110Info2.dwAccessMode Then
			lbl_dev = "8byte"
		Else 
			lbl_dev = "512byte"
		End If
		LblDev.Text = "*** デバイス情報 ***" & vbCrLf & "バス番号：        " & gHmct110Info2.dwBusNumber & vbCrLf & "ベースアドレス：  " & Hex(gHmct110Info2.dwBaseAddress) & "h" & vbCrLf & "IRQ番号：         " & gHmct110Info2.dwIrqNo & vbCrLf & "管理番号：        " & gHmct110Info2.dwNumber & vbCrLf & "アドレス空間：    " & wk_msg & vbCrLf & "使用空間モード：  " & lbl_dev
		
		' While a device is open only Close is enabled, so the selected entry cannot change under
		' the open handle.
		BtnDevOpn.Enabled = False
		BtnDevInf.Enabled = False
		CmbAdr.Enabled = False
		BtnDevCls.Enabled = True
	End Sub
	
	Private Sub BtnDevCls_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnDevCls.Click
		Dim ret As Integer
		
		ret = h1px_DevClose(hDev)
		If ret <> 0 Then
			MsgBox("デバイスクローズできません." & vbCrLf & "戻り値：" & Hex(ret), MsgBoxStyle.OKOnly, "")
			Exit Sub
		End If
		
		LblHndl.Text = ""
		LblDev.Text = ""
		BtnDevOpn.Enabled = True
		BtnDevInf.Enabled = True
		CmbAdr.Enabled = True
		BtnDevCls.Enabled = False
		' Reached only after a successful close; the -1 stops FormClosed from closing it again. On
		' failure hDev and the button states stay as they were.
		hDev = -1
	End Sub
	
	Private Sub CmbAdr_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbAdr.SelectedIndexChanged
		' SelectedIndex matches the gHmct110Info index because items were added in array order.
		gHmct110Info2 = gHmct110Info(CmbAdr.SelectedIndex)
	End Sub
End Class
