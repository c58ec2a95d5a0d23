''' <summary>
''' Declares the interface to the native hmct110.dll: status bit flags, Declare entry points and the
''' board information record they exchange. The board-level calls count, describe, open and close a
''' master board. The open call writes a handle into hDev by reference, and every per-line or port
''' call takes that handle by value as its first argument. Read functions (r prefix) return data
''' through a ByRef argument, while their w counterparts pass the same kind of value ByVal, and each
''' call returns an Integer status.
''' </summary>
Module hmct110
    ''' <summary>
    ''' Each status constant occupies its own bit, so a single condition can be tested in a returned
    ''' value with And, for example (ret And NOT_READY) &lt;&gt; 0.
    ''' </summary>
    Public Const NOT_FOUND As Integer = &H1              '// ドライバが見つからない
    Public Const ALREADY_OPENED As Integer = &H2         '// 既にドライバはOPEN済み
    Public Const INSUFFICIENT_MEMORY As Integer = &H4    '// メモリ不足
    Public Const INVALID_HANDLE As Integer = &H8         '// ハンドルが異常です
    Public Const NOT_READY As Integer = &H10             '// 準備が出来ていません
    Public Const ILLEGAL_DEVICE As Integer = &H20        '// ドライバとは異なるデバイス
    Public Const ILLEGAL_PARAM As Integer = &H100        '// パラメータ設定異常
    Public Const CYC_COM_ERROR As Integer = &H10000      '// 周期通信でエラーが検出された
    ''' <summary>
    ''' Uses bit &amp;H20000, between the cyclic and data communication error flags, so it can be
    ''' tested apart from CYC_COM_ERROR.
    ''' </summary>
    Public Const CYC_COM_STOP As Integer = &H20000
    Public Const DATA_COM_ERROR As Integer = &H40000    '// データ通信でエラーが検出された
    Public Const COM_OTHER_ERROR As Integer = &H80000   '// 通信でその他のエラーが検出された
    ''' <summary>
    ''' As a VB Integer literal, &amp;H80000000 sets only the sign bit, so its value is -2147483648
    ''' and a status carrying it is negative; test it with And rather than with a greater-than
    ''' comparison.
    ''' </summary>
    Public Const OTHER_ERROR As Integer = &H80000000     '// その他のエラー

    ''' <summary>
    ''' The count and the HMCT110INFO record come back through ByRef arguments, mct110_OpenMstBrd
    ''' writes the new handle into hDev, and mct110_CloseMstBrd takes that same handle by value.
    ''' </summary>
    Declare Function mct110_GetMstBrdCount Lib "hmct110.dll" (ByRef count As Integer) As Integer
    Declare Function mct110_GetMstBrdInfo Lib "hmct110.dll" (ByRef count As Integer, ByRef hInfo As HMCT110INFO) As Integer
    Declare Function mct110_OpenMstBrd Lib "hmct110.dll" (ByRef hDev As Integer, ByRef hInfo As HMCT110INFO) As Integer
    Declare Function mct110_CloseMstBrd Lib "hmct110.dll" (ByVal hDev As Integer) As Integer

    ''' <summary>
    ''' Per-line calls address a communication line with wLine, and most of them also a module with
    ''' wMid or wMidPrm; Short arguments are 16-bit and Byte arguments 8-bit, so larger values must
    ''' be narrowed before the call.
    ''' </summary>
    Declare Function mct110_rCenMsts Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByRef wSts As Short) As Integer
    Declare Function mct110_wCenCmd Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wCmd As Short) As Integer
    Declare Function mct110_rCenIsts Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByRef wSts As Short) As Integer
    Declare Function mct110_rCenBuf Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByRef wInBuf As Short) As Integer
    Declare Function mct110_wCenBuf Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wInBuf As Short) As Integer
    Declare Function mct110_rCenRFiFo Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByRef wReceive As Short) As Integer
    Declare Function mct110_wCenSFiFo Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wSend As Short) As Integer
    Declare Function mct110_rLclCycErr Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMidPrm As Short, ByRef wFlag As Short) As Integer
    Declare Function mct110_wLclCycErr Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMidPrm As Short, ByVal wFlag As Short) As Integer
    Declare Function mct110_rLclInfo Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByRef byData As Byte) As Integer
    Declare Function mct110_wLclInfo Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal byData As Byte) As Integer
    Declare Function mct110_rLclSetInt Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMidPrm As Short, ByRef wData As Short) As Integer
    Declare Function mct110_wLclSetInt Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMidPrm As Short, ByVal wData As Short) As Integer
    Declare Function mct110_rLclInt Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMidPrm As Short, ByRef wFlag As Short) As Integer
    Declare Function mct110_wLclInt Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMidPrm As Short, ByVal wFlag As Short) As Integer
    Declare Function mct110_rIoPortB Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal wPrtNo As Short, ByRef byData As Byte) As Integer
    Declare Function mct110_wIoPortB Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal wPrtNo As Short, ByVal byData As Byte) As Integer
    Declare Function mct110_rIoPortW Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal wPrtNo As Short, ByRef wData As Short) As Integer
    Declare Function mct110_wIoPortW Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal wPrtNo As Short, ByVal wData As Short) As Integer
    Declare Function mct110_rPclPort Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByRef byData As Byte) As Integer
    Declare Function mct110_wPclPort Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal byData As Byte) As Integer
    Declare Function mct110_rPclMsts Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByRef wSts As Short) As Integer
    Declare Function mct110_wPclCmd Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal wCmd As Short) As Integer
    ''' <summary>
    ''' Register access adds a selector wCmd and moves a full 32-bit value, read into dwReg by
    ''' reference or written from it by value.
    ''' </summary>
    Declare Function mct110_rPclReg Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal wCmd As Short, ByRef dwReg As Integer) As Integer
    Declare Function mct110_wPclReg Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal wCmd As Short, ByVal dwReg As Integer) As Integer

    ''' <summary>
    ''' These port calls take a raw 16-bit address in wAdrs instead of a line and module number, in
    ''' byte (B) or word (W) width.
    ''' </summary>
    Declare Function mct110_rOptPortB Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wAdrs As Short, ByRef byData As Byte) As Integer
    Declare Function mct110_rOptPortW Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wAdrs As Short, ByRef wData As Short) As Integer
    Declare Function mct110_wOptPortB Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wAdrs As Short, ByVal byData As Byte) As Integer
    Declare Function mct110_wOptPortW Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wAdrs As Short, ByVal wData As Short) As Integer
    Declare Function mct110_rCenPortW Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wAdrs As Short, ByRef wData As Short) As Integer
    Declare Function mct110_wCenPortW Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wAdrs As Short, ByVal wData As Short) As Integer

    ''' <summary>
    ''' Six 32-bit Integer fields in declared order; the DLL reads and fills this layout through
    ''' ByRef, so adding, removing or reordering fields breaks the exchange with the native side.
    ''' </summary>
    Structure HMCT110INFO
        Dim dwBusNumber As Integer              '// デバイスのバス番号
        Dim dwBaseAddress As Integer            '// 基本アドレス(I/Oベースアドレス)
        Dim dwIrqNo As Integer                  '// 割込み番号
        Dim dwNumber As Integer                 '// デバイス番号
        Dim dwAddressSpace As Integer           '// デバイスアントレス空間
        Dim dwAccessMode As Integer             '// アクセスモード
    End Structure
End Module
