' Holds the global board handles and board information, with setup and teardown routines.
' init_global must run first so each monitor slot holds -1, which close_board uses to skip slots
' that were never opened.
Option Explicit On 
Imports VB = Microsoft.VisualBasic

Module s1d32003Module

    Public hDev As Integer          '選択デバイスのハンドル
    ''' <summary>
    ''' A slot holding -1 means no open device; the loops below only use indices 0 to MAX_BRD-1.
    ''' </summary>
    Public hMnt(MAX_BRD) As Integer  'モニタ用デバイスのハンドル
    Public gHmct110Info(MAX_BRD) As hmct110.HMCT110INFO
    Public g_mid As Short
    Public gCnt As Integer
    Public gHmct110Info2 As hmct110.HMCT110INFO

    '// 測定モード //
    Public Const MODULE_OVERCOUNT = &H100000 'モジュールオーバフロー
    Public Const NO_LOCAL = &H200000         'NOローカル変数設定
    Public Const ILL_ACCESS_COM = &H400000   'イラガル　アクセス　コマンド
    Public Const SEND_DATA_NONUSE = &H800000 'センドデータ未使用
    '// ---------- //

    '/*-[ 定数定義 ]----------------------------------------------------------*/
    Public Const MAX_BRD = 16                           'ボード数
    Public Const MAX_MDL = 32                           'ボード/モジュール数

    Public Function init_global()
        Dim i As Integer
        For i = 0 To MAX_BRD - 1
            hMnt(i) = -1
        Next
        g_mid = 0
    End Function

    Public Function init_board()
        Dim ret As Integer

        ' Any nonzero return shows a message and ends setup early.
        ret = mct110_GetMstBrdCount(gCnt)
        If ret <> 0 Then
            MsgBox("ボードが認識できません.", MsgBoxStyle.OkOnly, "")
            Exit Function
        End If
        ret = mct110_GetMstBrdInfo(gCnt, gHmct110Info(0))
        If ret <> 0 Then
            MsgBox("デバイス情報が取得できません.", MsgBoxStyle.OkOnly, "")
            Exit Function
        End If
    End Function


    Public Function close_board()
        Dim i As Integer
        For i = 0 To MAX_BRD - 1
            If hMnt(i) <> -1 Then
                ' hDev is reused for each board being closed, so afterwards it still holds the
                ' last handle closed.
                hDev = hMnt(i)
                mct110_wOptPortB(hDev, 2, 0)
                Call g9001ctl.m_stop_cyc(hDev)
                Call mct110_CloseMstBrd(hDev)
                ' Resetting the slot to -1 lets a second call skip it.
                hMnt(i) = -1
            End If
        Next
    End Function

End Module
