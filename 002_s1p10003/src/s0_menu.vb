''' <summary>
''' Startup menu form: Main runs it, and Load wires five radio buttons to one click handler that
''' opens the chosen sample form. The menu hides itself rather than closing, because closing it ends
''' the whole application.
''' </summary>
Public Class s0_menu
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds six slots (0 to 5), but Load fills only indices 0 to 4.
    ''' </summary>
    Dim rbtnArray(5) As RadioButton


    Public Shared Sub Main()
        Application.Run(New s0_menu)
    End Sub

    Private Sub s0_menu_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        '// ドライバとの接続に使用するハンドラを宣言します。
        hDev = -1

        '//　ラジオボタンに格納
        rbtnArray(0) = OprMode1
        rbtnArray(1) = OprMode2
        rbtnArray(2) = OprMode3
        rbtnArray(3) = OprMode4
        rbtnArray(4) = OprMode5
        '// イベントの登録
        For i = 0 To 4
            AddHandler rbtnArray(i).Click, AddressOf OprMode_Click
        Next

    End Sub

    ''' <summary>
    ''' End stops the program outright, taking any hidden sample forms with it.
    ''' </summary>
    Private Sub s0_menu_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

        End
    End Sub

    Private Sub OprMode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OprMode.Click

        Dim f1 As s1_dev = New s1_dev()
        Dim f2 As s2_org = New s2_org()
        Dim f3 As s3_cnt = New s3_cnt()
        Dim f4 As s4_pos = New s4_pos()
        Dim f5 As s5_mlt = New s5_mlt()

        ' The clicked button's TabIndex picks the sample: 0 does nothing, 1 opens the device
        ' sample without initialising, and 2 to 5 go ahead only if IniDev returns 0. For example,
        ' TabIndex 3 with IniDev returning 0 shows s3_cnt titled "B_ID:0 LINE:1 M_ID:0 HM-P100C"
        ' plus the sample name.
        Select Case CType(sender, RadioButton).TabIndex

            Case 0
            Case 1
                Me.Hide()
                f1.Show()
                f1.Text = "ﾃﾞﾊﾞｲｽｵｰﾌﾟﾝ/ｸﾛｰｽﾞｻﾝﾌﾟﾙ"
            Case 2
                If s1p10002Module.IniDev() <> 0 Then Exit Sub
                Me.Hide()
                f2.Show()
                f2.Text = "B_ID:" & 0 & " LINE:" & 1 & " M_ID:" & 0 & " HM-P100C 原点復帰ｻﾝﾌﾟﾙ"

            Case 3
                If s1p10002Module.IniDev() <> 0 Then Exit Sub
                Me.Hide()
                f3.Show()
                f3.Text = "B_ID:" & 0 & " LINE:" & 1 & " M_ID:" & 0 & " HM-P100C 連続送り動作ｻﾝﾌﾟﾙ"

            Case 4
                If s1p10002Module.IniDev() <> 0 Then Exit Sub
                Me.Hide()
                f4.Show()
                f4.Text = "B_ID:" & 0 & " LINE:" & 1 & " M_ID:" & 0 & " HM-P100C 位置決め動作ｻﾝﾌﾟﾙ"

            Case 5
                If s1p10002Module.IniDev() <> 0 Then Exit Sub
                Me.Hide()
                f5.Show()
                f5.Text = "B_ID:" & 0 & " LINE:" & 1 & " M_ID:" & 0 & " HM-P100C 複数軸動作ｻﾝﾌﾟﾙ"
        End Select
    End Sub
End Class
