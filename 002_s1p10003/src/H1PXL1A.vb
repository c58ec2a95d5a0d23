Module h1pxl1a

#Region "Defined constant"
    '----- Return Status LSI -----
    Public Const MODULE_OVERCOUNT As Integer = &H100000        'ČÍň˙äH=20
    ''' <summary>
    ''' Each status constant is a single bit, so several can be ORed into one return value.
    ''' </summary>
    Public Const NO_LOCAL As Integer = &H200000                'ČÍň˙äH=21
    ''' <summary>
    ''' h1px_DevOpen returns this in two cases: status bit 6 is set during the first wait, or the
    ''' top four bits of the interrupt status read 3000H during the module initialisation wait.
    ''' </summary>
    Public Const ILL_ACCESS_COM As Integer = &H400000          'ČÍň˙äH=22
    ''' <summary>
    ''' h1px_DevOpen returns this when the top four bits of the interrupt status read 4000H while it
    ''' waits for module initialisation.
    ''' </summary>
    Public Const SEND_DATA_NONUSE As Integer = &H800000        'ČÍň˙äH=23
    Public Const LINE1_ERROR As Integer = &H10000000           'ČÍň˙äH=28
    Public Const LINE2_ERROR As Integer = &H20000000           'ČÍň˙äH=29

    '----- Center Board -----

    '-- Center board dependent Register Address --
    Public Const GRPRST As Short = 8196S                       '2004H
    ''' <summary>
    ''' Central board command codes sent through mct110_wCenCmd.
    ''' </summary>
    Public Const GRPSTA As Short = 8193S                       '2001H
    ''' <summary>
    ''' h1px_GrpStop ORs the group number, shifted left by 8, into this code, so group 3 gives
    ''' 2302H. The three group start functions do the same with GRPSTA, which gives 2301H for group
    ''' 3.
    ''' </summary>
    Public Const GRPSTP As Short = 8194S                       '2002H

    '-- Motion module dependent Register Address (read) --
    Public Const STAFL As Short = 80S                          '0050H
    ''' <summary>
    ''' STAFL, STAFH and STAUD are also sent as module commands through mct110_wPclCmd:
    ''' h1px_CnstStartFL sends STAFL, h1px_CnstStartFH sends STAFH and h1px_AccStart sends STAUD.
    ''' The group start functions send the same three codes to each matching module.
    ''' </summary>
    Public Const STAFH As Short = 81S                          '0051H
    Public Const STAUD As Short = 83S                          '0053H
    Public Const CNTFL As Short = 84S                          '0054H
    Public Const CNTFH As Short = 85S                          '0055H
    Public Const CNTUD As Short = 87S                          '0057H
    ''' <summary>
    ''' The h1px_Mv* functions write the destination into RMSTFL, RMSTFH or RMSTUD with
    ''' mct110_wPclReg and pass lDst as the register value. h1px_WritPos writes to WRMV instead.
    ''' </summary>
    Public Const RMSTFL As Short = 88S                         '0058H
    Public Const RMSTFH As Short = 89S                         '0059H
    Public Const RMSTUD As Short = 91S                         '005BH

    '-- Motion module dependent Register Address (write) --
    Public Const CMSTA As Short = 6S                           '0006H
    Public Const SPSTA As Short = 42S                          '002AH
    Public Const FCHGL As Short = 64S                          '0040H
    Public Const FCHGH As Short = 65S                          '0041H
    Public Const FSCHL As Short = 66S                          '0042H
    Public Const FSCHH As Short = 67S                          '0043H
    ''' <summary>
    ''' QSTOP, SDSTP and CMEMG are each sent as a single mct110_wPclCmd, by h1px_QuickStop,
    ''' h1px_DecStop and h1px_EmgStop in that order, with no register read first.
    ''' </summary>
    Public Const QSTOP As Short = 73S                          '0049H
    Public Const SDSTP As Short = 74S                          '004AH
    Public Const CMSTP As Short = 7S                           '0007H
    Public Const CMEMG As Short = 5S                           '0005H

    '-- Motion module dependent Command --
    Public Const NOP As Short = 0S                             '00H
    ''' <summary>
    ''' h1px_ReadMainSts sends INTRS when bit 1 of the main status is set. h1px_InitMotionModule
    ''' sends SRST before it loads any register.
    ''' </summary>
    Public Const INTRS As Short = 8S                           '08H
    Public Const SRST As Short = 4S                            '04H

    ''' <summary>
    ''' The CUNnR and CTRnR names share the values 20H to 22H, so either name gives the same code.
    ''' ERCOUT/CTRCLOUT (24H) and ERCRST/CTRCLRST (25H) are paired the same way.
    ''' </summary>
    Public Const CUN1R As Short = 32S                          '0020H
    Public Const CUN2R As Short = 33S                          '0021H
    Public Const CUN3R As Short = 34S                          '0022H
    Public Const CTR1R As Short = 32S                          '0020H
    Public Const CTR2R As Short = 33S                          '0021H
    Public Const CTR3R As Short = 34S                          '0022H

    Public Const ERCOUT As Short = 36S                         '0024H
    Public Const ERCRST As Short = 37S                         '0025H
    Public Const CTRCLOUT As Short = 36S                       '0024H
    Public Const CTRCLRST As Short = 37S                       '0025H

    Public Const STAON As Short = 40S                          '0028H
    Public Const LTCH As Short = 41S                           '0029H


    '-- Motion module dependent Register Address (Write/Read) --
    Public Const WRMVOR As Short = 128S                        '0080H
    ''' <summary>
    ''' Each read address is the matching write address plus 40H: WRMV 90H pairs with RRMV D0H, and
    ''' WRENV1 9CH pairs with RRENV1 DCH. So every read-modify-write below uses an RR* and a WR*
    ''' name with the same suffix.
    ''' </summary>
    Public Const WRMV As Short = 144S                          '0090H
    Public Const WRFL As Short = 145S                          '0091H
    Public Const WRFH As Short = 146S                          '0092H
    Public Const WRUR As Short = 147S                          '0093H
    Public Const WRDR As Short = 148S                          '0094H
    Public Const WRMG As Short = 149S                          '0095H
    Public Const WRDP As Short = 150S                          '0096H
    Public Const WRMD As Short = 151S                          '0097H
    Public Const WRUS As Short = 153S                          '0099H
    Public Const WRDS As Short = 154S                          '009AH
    Public Const WRFA As Short = 155S                          '009BH
    Public Const WRENV1 As Short = 156S                        '009CH
    Public Const WRENV2 As Short = 157S                        '009DH
    Public Const WRENV3 As Short = 158S                        '009EH
    Public Const WRENV4 As Short = 159S                        '009FH
    Public Const WRENV5 As Short = 160S                        '00A0H
    Public Const WRENV6 As Short = 161S                        '00A1H
    ''' <summary>
    ''' WRCUNn and WRCTRn are the same addresses, A3H to A5H. h1px_WritCtr writes through the WRCTRn
    ''' names.
    ''' </summary>
    Public Const WRCUN1 As Short = 163S                        '00A3H
    Public Const WRCUN2 As Short = 164S                        '00A4H
    Public Const WRCUN3 As Short = 165S                        '00A5H
    Public Const WRCTR1 As Short = 163S                        '00A3H
    Public Const WRCTR2 As Short = 164S                        '00A4H
    Public Const WRCTR3 As Short = 165S                        '00A5H
    Public Const WRCMP1 As Short = 167S                        '00A7H
    Public Const WRCMP2 As Short = 168S                        '00A8H
    Public Const WRCMP3 As Short = 169S                        '00A9H
    Public Const WRIRQ As Short = 172S                         '00ACH

    Public Const RRMV As Short = 208S                          '00D0H
    Public Const RRFL As Short = 209S                          '00D1H
    Public Const RRFH As Short = 210S                          '00D2H
    Public Const RRUR As Short = 211S                          '00D3H
    Public Const RRDR As Short = 212S                          '00D4H
    Public Const RRMG As Short = 213S                          '00D5H
    Public Const RRDP As Short = 214S                          '00D6H
    Public Const RRMD As Short = 215S                          '00D7H
    Public Const RRUS As Short = 217S                          '00D9H
    Public Const RRDS As Short = 218S                          '00DAH
    Public Const RRFA As Short = 219S                          '00DBH
    Public Const RRENV1 As Short = 220S                        '00DCH
    Public Const RRENV2 As Short = 221S                        '00DDH
    Public Const RRENV3 As Short = 222S                        '00DEH
    Public Const RRENV4 As Short = 223S                        '00DFH
    Public Const RRENV5 As Short = 224S                        '00E0H
    Public Const RRENV6 As Short = 225S                        '00E1H
    ''' <summary>
    ''' RRCUNn and RRCTRn are the same addresses, E3H to E5H. h1px_ReadCtr reads through the RRCUNn
    ''' names.
    ''' </summary>
    Public Const RRCUN1 As Short = 227S                        '00E3H
    Public Const RRCUN2 As Short = 228S                        '00E4H
    Public Const RRCUN3 As Short = 229S                        '00E5H
    Public Const RRCTR1 As Short = 227S                        '00E3H
    Public Const RRCTR2 As Short = 228S                        '00E4H
    Public Const RRCTR3 As Short = 229S                        '00E5H
    Public Const RRCMP1 As Short = 231S                        '00E7H
    Public Const RRCMP2 As Short = 232S                        '00E8H
    Public Const RRCMP3 As Short = 233S                        '00E9H
    Public Const RRIRQ As Short = 236S                         '00ECH
    Public Const RRLTC1 As Short = 237S                        '00EDH
    Public Const RRLTC2 As Short = 238S                        '00EEH
    Public Const RRLTC3 As Short = 239S                        '00EFH
    ''' <summary>
    ''' RRSTS, RREST and RRIST are read whole by h1px_ReadExSts, h1px_ReadErrorSts and
    ''' h1px_ReadEventSts. RRSPD is read by h1px_ReadSpd, which keeps only its low 17 bits.
    ''' </summary>
    Public Const RRSTS As Short = 241S                         '00F1H
    Public Const RREST As Short = 242S                         '00F2H
    Public Const RRIST As Short = 243S                         '00F3H
    Public Const RRPLS As Short = 244S                         '00F4H
    Public Const RRSPD As Short = 245S                         '00F5H
    Public Const RRSDC As Short = 246S                         '00F6H

    '-- Initial Push value --
    Public Const IRMV As Integer = &H0                         '00000000H
    ''' <summary>
    ''' h1px_InitMotionModule loads these start values into the WR* registers with the same suffix
    ''' right after the software reset. The values covered are FL, FH, UR, DR, MG, DP, MD, US, DS,
    ''' FA, ENV1 to ENV6, CMP1 to CMP3 and IRQ. The bit setters then change single fields from these
    ''' starting points.
    ''' </summary>
    Public Const IRFL As Integer = &HC8                        '000000C8H
    Public Const IRFH As Integer = &H7D0                       '000007D0H
    Public Const IRUR As Integer = &H56B                       '0000056BH
    Public Const IRDR As Integer = &H0                         '00000000H
    Public Const IRMG As Integer = &HC7                        '000000C7H
    Public Const IRDP As Integer = &H0                         '00000000H
    Public Const IRMD As Integer = &H0                         '00000000H
    Public Const IRUS As Integer = &H0                         '00000000H
    Public Const IRDS As Integer = &H0                         '00000000H
    Public Const IRFA As Integer = &HC8                        '000000C8H
    ''' <summary>
    ''' IRENV1 10434004H has bits 2, 14, 16, 17, 22 and 28 set. Bit 2 is the value h1px_SetCmdPulse
    ''' writes for wCmdPls 0, and bit 22 is what h1px_SetInpos writes for wPol 1.
    ''' </summary>
    Public Const IRENV1 As Integer = &H10434004                '10434004H
    ''' <summary>
    ''' IRENV2 4FFH leaves bit 12 clear and puts 1 into bits 10 to 12, the counter 3 source field
    ''' that h1px_SetCtr3 rewrites.
    ''' </summary>
    Public Const IRENV2 As Integer = &H4FF                     '000004FFH
    ''' <summary>
    ''' The low four bits of IRENV3 hold 2, which h1px_SetOrgMode replaces with wMode. Bits 4 to 7
    ''' (the Ez count field of h1px_SetEz) and bits 16 to 18 (the CLR input field of h1px_SetClr)
    ''' start at 0.
    ''' </summary>
    Public Const IRENV3 As Integer = &H700002                  '00700002H
    Public Const IRENV4 As Integer = &H0                       '00000000H
    Public Const IRENV5 As Integer = &H0                       '00000000H
    Public Const IRENV6 As Integer = &H0                       '00000000H
    Public Const IRCTR1 As Integer = &H0                       '00000000H
    Public Const IRCTR2 As Integer = &H0                       '00000000H
    Public Const IRCTR3 As Integer = &H0                       '00000000H
    Public Const IRCMP1 As Integer = &H0                       '00000000H
    Public Const IRCMP2 As Integer = &H0                       '00000000H
    Public Const IRCMP3 As Integer = &H0                       '00000000H
    ''' <summary>
    ''' Sets only bit 0 of the event mask. h1px_SetEventMask later accepts any mask up to 7FFFH.
    ''' </summary>
    Public Const IRIRQ As Integer = &H1                        '00000001H

    '-- Constant Setting --
    Public Const MOD_TBL As String = _
            "111000001000000010100100101001001010100010101000" & _
            "000000000000000001101111000000100100111000000000" & _
            "00000000000000000000000000000000"

#End Region

#Region "DLL Prototype Declaration"

    ''' <summary>
    ''' Blocks the calling thread for at least the given number of milliseconds. h1px_DevOpen and
    ''' h1px_DevClose call it together with Application.DoEvents, so window messages are still
    ''' handled while they poll the board.
    ''' </summary>
    Private Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)

#End Region

#Region "Function Define"

    '------------------------------------------------------------------------------
    '  Name: h1px_GetDevInfo()
    '------------------------------------------------------------------------------
    Public Function h1px_GetDevInfo(ByRef HpcNum As Integer, ByRef MctInfo As HMCT110INFO) As Integer
        ' Reports the number of master boards in HpcNum and fills MctInfo. A count of 0, or of 16
        ' or more, returns ILLEGAL_PARAM and leaves HpcNum unchanged.
        Dim RtCode As Integer                 'Return Code
        ' The count from mct110_GetMstBrdCount, which is also passed as the first argument to
        ' mct110_GetMstBrdInfo.
        Dim lpInfoCnt As Integer

        ' Driver errors are returned as they are, with no LINE flag and no close, because no board
        ' has been opened yet.
        RtCode = mct110_GetMstBrdCount(lpInfoCnt)
        If (RtCode <> 0) Then
            h1px_GetDevInfo = RtCode
            Exit Function
        End If

        'Check installed number of board.
        If ((lpInfoCnt = 0) Or (16 <= lpInfoCnt)) Then
            h1px_GetDevInfo = ILLEGAL_PARAM
            Exit Function
        End If

        ' HpcNum is set before the info call, so it holds the count even when mct110_GetMstBrdInfo
        ' then fails.
        HpcNum = lpInfoCnt

        RtCode = mct110_GetMstBrdInfo(lpInfoCnt, MctInfo)
        If (RtCode <> 0) Then
            h1px_GetDevInfo = RtCode
            Exit Function
        End If

        h1px_GetDevInfo = 0
    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_DevOpen()
    '------------------------------------------------------------------------------
    Public Function h1px_DevOpen(ByRef hDeviceID As Integer, ByRef MctInfo As HMCT110INFO) As Integer
        ' Opens the board and prepares it in a fixed order: open, command 100H, a pause, command
        ' 1000H and a wait for status bit 0, command 3000H and a wait for bit 12, a count of the
        ' modules present, and a register load of all 64 addresses. After the open succeeds, each
        ' failure closes the board inside the return expression, so the board is already closed
        ' when an error code comes back.
        Dim RtCode As Integer                 'Return Code
        ' Board id from mct110_OpenMstBrd. Every later call in this function uses it.
        Dim lMid As Integer
        Dim sMtn As Short
        Dim wIre As Short
        ' Pass counter for the two status waits, reloaded to 1000 before each one.
        Dim uiCnt As Short
        ' Filter byte read per address by mct110_rLclInfo. The scan below counts an address as
        ' occupied when bit 7 of this byte is set.
        Dim byFil As Byte
        Dim sCnt As Short
        Dim wStp As Short

        uiCnt = 1000S

        '-- Open device --
        RtCode = mct110_OpenMstBrd(lMid, MctInfo)
        ' When the open itself fails, nothing is closed and hDeviceID is not written.
        If (RtCode <> 0) Then
            h1px_DevOpen = RtCode
            Exit Function
        End If
        ' hDeviceID is written here, before the central commands. If a later step fails, it still
        ' holds the id of a board this function has already closed.
        hDeviceID = lMid

        '-- Master cancel --
        RtCode = mct110_wCenCmd(lMid, 0S, &H100S)
        If (RtCode <> 0) Then
            ' Evaluating this expression calls mct110_CloseMstBrd, and its result is ORed with the
            ' command's code and LINE1_ERROR. For a command code C and a close result of 0, the
            ' caller gets C Or 10000000H.
            h1px_DevOpen = (RtCode Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
            Exit Function
        End If

        'Maintain time for more than 100ms.
        Sleep(100)

        '-- Check emergency stop state --
        RtCode = mct110_wCenCmd(lMid, 0S, &H1000S)
        If (RtCode <> 0) Then
            h1px_DevOpen = (RtCode Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
            Exit Function
        End If

        ' Clearing wStp makes bit 0 read as 0, so the Do While below is entered.
        wStp = 0S
        uiCnt = 1000S

        ' Each pass sleeps at least 1 ms, so the 1000-pass limit gives up after at least about one
        ' second and returns COM_OTHER_ERROR.
        Do While ((wStp And 1S) = 0S)
            RtCode = mct110_rCenMsts(lMid, 0S, wStp)
            If (RtCode <> 0) Then
                h1px_DevOpen = (RtCode Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
                Exit Function
            End If

            ' Bit 4 (value 16) returns COM_OTHER_ERROR, the same code as the timeout below, so the
            ' returned value alone does not tell the two cases apart.
            If (wStp And 16S) Then
                h1px_DevOpen = (COM_OTHER_ERROR Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
                Exit Function
            End If

            ' Bit 6 (value 64) during this first wait is reported as ILL_ACCESS_COM. In the second
            ' wait the same bit instead leads to an interrupt status read.
            If (wStp And 64S) Then
                h1px_DevOpen = (ILL_ACCESS_COM Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
                Exit Function
            End If

            Sleep(1)
            ' Lets the message loop run between polls, so the UI stays responsive for the up to
            ' one second this wait can take.
            Application.DoEvents()
            uiCnt -= 1
            If (uiCnt = 0S) Then
                h1px_DevOpen = (COM_OTHER_ERROR Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
                Exit Function
            End If
        Loop

        '-- Initialize module --
        RtCode = mct110_wCenCmd(lMid, 0S, &H3000S)
        If (RtCode <> 0) Then
            h1px_DevOpen = (RtCode Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
            Exit Function
        End If

        wStp = 0S
        uiCnt = 1000S

        ' Second wait: it ends normally when bit 12 (value 4096) of the central status is set. It
        ' ends early through Exit Do when bit 6 is set and the interrupt status shows 1000H in its
        ' top four bits.
        Do While ((wStp And 4096) = 0S)
            RtCode = mct110_rCenMsts(lMid, 0S, wStp)
            If (RtCode <> 0) Then
                h1px_DevOpen = (RtCode Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
                Exit Function
            End If

            ' This sleep runs on every pass, and the Else branch sleeps again when bit 6 is clear.
            ' So each counted pass waits at least 2 ms, and the 1000-pass limit allows at least
            ' about two seconds.
            Sleep(1)
            Application.DoEvents()

            ' When bit 3 (value 8) is set, initialisation fails with CYC_COM_ERROR.
            If (wStp And 8S) Then
                h1px_DevOpen = (CYC_COM_ERROR Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
                Exit Function
            End If

            ' With bit 6 set, the interrupt status decides the outcome: 1000H in the top four bits
            ' leaves the loop as if initialisation had finished, 3000H and 4000H fail, and any
            ' other value polls again. Passes taken through this branch do not decrease uiCnt.
            If (wStp And 64S) Then
                RtCode = mct110_rCenIsts(lMid, 0S, wIre)
                If (RtCode <> 0) Then
                    h1px_DevOpen = (RtCode Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
                    Exit Function
                End If
                ' &HF000S is the Short -4096, so the And keeps only bits 12 to 15 of wIre. A value
                ' of 1234H gives 1000H and leaves the loop.
                If ((wIre And &HF000S) = &H1000S) Then
                    Exit Do
                ElseIf ((wIre And &HF000S) = &H3000S) Then
                    h1px_DevOpen = (ILL_ACCESS_COM Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
                    Exit Function
                ElseIf ((wIre And &HF000S) = &H4000S) Then
                    h1px_DevOpen = (SEND_DATA_NONUSE Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
                    Exit Function
                End If
            Else
                ' Only this branch counts passes toward the 1000-pass limit.
                Sleep(1)
                Application.DoEvents()
                uiCnt -= 1
                If (uiCnt = 0S) Then
                    h1px_DevOpen = (COM_OTHER_ERROR Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
                    Exit Function
                End If
            End If
        Loop

        '-- Search local board without register --
        sCnt = 0S
        For sMtn = 0S To 63S
            RtCode = mct110_rLclInfo(lMid, 0S, sMtn, byFil)
            If (RtCode <> 0) Then
                h1px_DevOpen = (RtCode Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
                Exit Function
            End If
            If ((byFil And &H80S) <> 0S) Then
                sCnt += 1S
                ' A 33rd occupied address fails at once with MODULE_OVERCOUNT, so at most 32 are
                ' accepted. The register load below never runs in that case.
                If (sCnt > 32S) Then
                    h1px_DevOpen = (MODULE_OVERCOUNT Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
                    Exit Function
                End If
            End If
        Next sMtn

        ' All 64 addresses are initialised whether or not a module was counted there. An
        ' ILLEGAL_PARAM result is accepted; any other non-zero result closes the board.
        For sMtn = 0S To 63S
            '-- Initialize register --
            RtCode = h1px_InitMotionModule(lMid, 0S, sMtn)
            ' Here wLine is 0 and wMid is within 0..63, so the range checks in
            ' h1px_InitMotionModule pass. An ILLEGAL_PARAM result therefore marks an address whose
            ' filter byte is not 139, and the open goes on.
            If ((RtCode <> 0) AndAlso (RtCode <> ILLEGAL_PARAM)) Then
                h1px_DevOpen = (RtCode Or LINE1_ERROR Or mct110_CloseMstBrd(lMid))
                Exit Function
            End If
        Next sMtn

        ' Checked only after the register load, so a board with no counted module has still been
        ' through every step before it is closed. NO_LOCAL is returned without LINE1_ERROR, unlike
        ' the other failures.
        If (sCnt = 0S) Then
            h1px_DevOpen = (NO_LOCAL Or mct110_CloseMstBrd(lMid))
            Exit Function
        End If

        '-- Open normal --
        h1px_DevOpen = 0
    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_DevClose()
    '------------------------------------------------------------------------------
    Public Function h1px_DevClose(ByVal hDevID As Integer) As Integer
        Dim sMtn As Short
        Dim wIre As Short
        Dim RtCode As Integer

        RtCode = 0
        For sMtn = 0S To 1S

            RtCode = mct110_rCenMsts(hDevID, sMtn, wIre)
            If (RtCode <> 0) Then
                ' CLng turns the Double from ^ back into a whole number before the Or. The
                ' combined value still fits the Integer RtCode, because both flags are single bits
                ' below bit 31.
                RtCode = (RtCode Or CLng(LINE1_ERROR * (2 ^ (sMtn))))
                Exit For
            End If

            'Search busy.
            If (wIre And 4096S) Then
                ' Sent only to a line whose status bit 12 is set. A line with the bit clear is
                ' passed over with no command.
                RtCode = mct110_wCenCmd(hDevID, sMtn, &H3100S)
                If (RtCode <> 0) Then
                    RtCode = (RtCode Or CLng(LINE1_ERROR * (2 ^ (sMtn))))
                    Exit For 		'Status: Error
                End If

                'Busy reset.
                RtCode = mct110_rCenMsts(hDevID, sMtn, wIre)
                If (RtCode <> 0) Then
                    RtCode = (RtCode Or CLng(LINE1_ERROR * (2 ^ (sMtn))))
                    Exit For 		'Status: Error
                End If

                ' This wait has no pass count, unlike the waits in h1px_DevOpen. It ends when bit
                ' 12 clears, when bit 3 sets, or when a read fails.
                Do While ((wIre And 4096) <> 0)
                    RtCode = mct110_rCenMsts(hDevID, sMtn, wIre)
                    If (RtCode <> 0) Then
                        RtCode = (RtCode Or CLng(LINE1_ERROR * (2 ^ (sMtn))))
                        ' Exit For inside the Do leaves both the Do and the For, so control goes
                        ' straight to the close.
                        Exit For 		'Status: Error
                    End If

                    Sleep(1)			'Wait 1ms:
                    Application.DoEvents()

                    ' Bit 3 on any pass replaces RtCode with CYC_COM_ERROR plus the line flag,
                    ' dropping the 0 from the read just made.
                    If (wIre And 8S) Then
                        'Emergency stop(Center).
                        RtCode = (CYC_COM_ERROR Or CLng(LINE1_ERROR * (2 ^ (sMtn))))
                        Exit For 		'Status: Error
                    End If
                Loop
            End If
        Next sMtn
        RtCode = (RtCode Or mct110_CloseMstBrd(hDevID))
        h1px_DevClose = RtCode

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_InitMotionModule()
    '------------------------------------------------------------------------------
    Public Function h1px_InitMotionModule(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        Dim RtCode As Integer
        Dim byFil As Byte			'Filter

        RtCode = 0

        '--- Motion module filter check ----------------
        If (wLine > 1S) Then
            h1px_InitMotionModule = ILLEGAL_PARAM                 'Board number error.
            Exit Function
        End If

        ' Addresses run from 0 to 63, matching the 64-address scans in h1px_DevOpen and the group
        ' functions.
        If (wMid > 63S) Then
            h1px_InitMotionModule = ILLEGAL_PARAM                 'Module number error.
            Exit Function
        End If

        '-- Search board --
        RtCode = mct110_rLclInfo(hDevID, 0S, wMid, byFil)
        ' For example, a failed filter read with wLine 1 returns the driver code Or 20000000H.
        If (RtCode <> 0) Then
            h1px_InitMotionModule = (RtCode Or CLng(LINE1_ERROR * (2 ^ (wLine))))
            Exit Function 		'Return Status:Board error
        End If
        '==== Local filter check ================================================
        If (byFil = 139) Then     		'Filter MCE03.

            ' Software reset.
            RtCode = (RtCode Or mct110_wPclCmd(hDevID, 0S, wMid, SRST))

            ' Initial register values.
            ' Command movement = 0.(0000_0000)
            ' Command FL rate = 200pps.(0000_00c8)
            ' Command FH rate = 2000pps.(0000_07d0)
            ' Command UR = 1387.(0000_056b)
            ' Command DR = 0.(0000_0000)
            ' Command MG = 199.(0000_00C7)
            ' Command rate decimal = 0.(0000_0000)
            ' Command operation mode = 0.(0000_0000)
            ' Command US rate = 0.(0000_0000)
            ' Command DS rate = 0.(0000_0000)
            ' Command FA rate = 200.(0000_00c8)
            ' Command environmental condition(1) = 272842756.(1043_4004)
            ' Command environmental condition(2) = 1279.(0000_04FF)
            ' Command environmental condition(3) = 7340034.(0070_0002)
            ' Command environmental condition(4) = 0.(0000_0000)
            ' Command environmental condition(5) = 0.(0000_0000)
            ' Command environmental condition(6) = 0.(0000_0000)
            ' Command compare data(1) = 0.(0000_0000)
            ' Command compare data(2) = 0.(0000_0000)
            ' Command compare data(3) = 0.(0000_0000)
            ' Enabling the interrupt factor of the IC = 1.(0000_0001)

            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRMV, 0))
            ' Each write's result is ORed into RtCode, and the writes go on after a failure. So
            ' every register is attempted, and the one check after the port write sees the union
            ' of all failure codes.
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRFL, IRFL))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRFH, IRFH))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRUR, IRUR))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRDR, IRDR))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRMG, IRMG))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRDP, IRDP))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRMD, IRMD))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRUS, IRUS))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRDS, IRDS))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRFA, IRFA))
            ' ENV1 to ENV3 get the nonzero start values that h1px_SetEls, h1px_SetOrgMode,
            ' h1px_SetEz, h1px_SetCtr3 and the other setters later change bit by bit.
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRENV1, IRENV1))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRENV2, IRENV2))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRENV3, IRENV3))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRENV4, IRENV4))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRENV5, IRENV5))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRENV6, IRENV6))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRCMP1, IRCMP1))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRCMP2, IRCMP2))
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRCMP3, IRCMP3))
            ' Enables only event bit 0, the start value that h1px_SetEventMask can later replace.
            RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRIRQ, IRIRQ))

            ' I/O port control = F0H.
            RtCode = (RtCode Or mct110_wPclPort(hDevID, 0S, wMid, &HF0S))
            ' At this point RtCode holds the OR of the reset command, the 21 register writes and
            ' the port write. Any nonzero bit makes the whole load fail.
            If (RtCode <> 0) Then
                h1px_InitMotionModule = (RtCode Or LINE1_ERROR)
                Exit Function
            End If
        Else                                			'Filter other.
            ' Covers both an empty address and a module of another type. h1px_DevOpen accepts this
            ' code and moves on to the next address.
            h1px_InitMotionModule = ILLEGAL_PARAM             'Module number error.
            Exit Function
        End If		 		'Check filter end.

        '-- Function end --
        h1px_InitMotionModule = RtCode

    End Function

    '-------------------------------------------------------------------------------
    '  Name: h1px_SetOrgMode()
    '-------------------------------------------------------------------------------
    Public Function h1px_SetOrgMode(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                    ByVal wMode As Short) As Integer
        ' Holds ENV3 between the read and the write back, so every bit outside the mode field
        ' keeps its value.
        Dim uiMot As Integer
        Dim RtCode As Integer

        RtCode = 0

        '-- Parameter check --
        If (wMid > 63S) Then
            h1px_SetOrgMode = ILLEGAL_PARAM
            Exit Function
        End If

        ' wMode 0..12 fits the low four bits that the mode update replaces.
        If (wMode > 12S) Then
            h1px_SetOrgMode = ILLEGAL_PARAM
            Exit Function
        End If

        '-- Set ORG mode --
        '' Get ORG mode control.
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRENV3, uiMot)
        ' A failed read stops before any write, so ENV3 is left unchanged.
        If (RtCode <> 0) Then
            h1px_SetOrgMode = RtCode
            Exit Function
        End If

        ' Enabled only at the time of 09H service.
        If (wMode = 9S) Then
            ' Only mode 9 also changes bits 8 and 9: &HFFFFFCFF clears both and &H100 then sets
            ' bit 8. Other modes leave the two bits as they were read.
            uiMot = (uiMot And (&HFFFFFCFF))
            uiMot = (uiMot Or &H100)
        End If

        '' Mode update.
        uiMot = (uiMot And (&HFFFFFFF0))
        ' Example: ENV3 reads 00700002H and wMode is 9. Bit 8 makes 00700102H, then clearing the
        ' low nibble and ORing 9 gives 00700109H. With wMode 5 the result would be 00700005H.
        uiMot = (uiMot Or wMode)

        '' Set ENV3 register.
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRENV3, uiMot)

        ' Returns the write's code alone, with no LINE flag.
        h1px_SetOrgMode = RtCode

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetEls()
    '------------------------------------------------------------------------------
    Public Function h1px_SetEls(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                ByVal wPol As Short, ByVal wStop As Short) As Integer
        ' ENV1 value, read, changed in bit 3 only, and written back.
        Dim uiMot As Integer			            'Temporary level
        ' I/O port byte, read and written back with only bit 7 changed. The servo functions own
        ' bits 0 to 3 and h1px_SetGroup owns bits 4 to 6 of the same byte.
        Dim byOut As Byte                           'Temporary level
        Dim RtCode As Integer

        RtCode = 0

        '-- Input parameter check --
        If (wMid > 63S) Then
            h1px_SetEls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        If (wPol > 1S) Then
            h1px_SetEls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        If (wStop > 1S) Then
            h1px_SetEls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        '-- Set polarity --
        ' Get I/O port value.
        RtCode = mct110_rPclPort(hDevID, 0S, wMid, byOut)
        ' The port is read before ENV1 and written before ENV1. If the ENV1 read or the port write
        ' fails, ENV1 is left as it was.
        If (RtCode <> 0) Then
            h1px_SetEls = RtCode
            Exit Function
        End If

        ' Get ORG mode control.
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRENV1, uiMot)
        If (RtCode <> 0) Then
            h1px_SetEls = RtCode
            Exit Function
        End If

        ' Set +Ez polarity.
        If (wPol <> 0S) Then                            					'Polarity specified.
            ' A nonzero wPol clears port bit 7 and 0 sets it. Example: port F3H with wPol 1
            ' becomes 73H.
            byOut = (byOut And &H7FS)
        Else                                                                            'Listen specified.
            byOut = (byOut Or &H80S)
        End If

        ' Set +EndAbort polarity.
        If (wStop = 1S) Then
            ' wStop 1 sets ENV1 bit 3 (value 8). wStop 0 clears it with &HFFFFFFF7 and leaves
            ' every other bit as read.
            uiMot = (uiMot Or &H8)
        Else
            uiMot = (uiMot And &HFFFFFFF7)
        End If

        ' Set output port value.
        RtCode = mct110_wPclPort(hDevID, 0S, wMid, byOut)
        If (RtCode <> 0) Then
            h1px_SetEls = RtCode
            Exit Function
        End If

        ' Set ENV1 register.
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRENV1, uiMot)

        ' Returns the ENV1 write's code. By this point the port has already been changed.
        h1px_SetEls = RtCode

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetOls()
    '------------------------------------------------------------------------------
    Public Function h1px_SetOls(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                ByVal wPol As Short) As Integer
        ' Changes only ENV1 bit 7 (value 128).
        Dim uiMot As Integer
        Dim RtCode As Integer

        RtCode = 0

        '-- input parameter check --
        If (wMid > 63S) Then
            h1px_SetOls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        If (wPol > 1S) Then
            h1px_SetOls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        '-- Set polarity --
        ' Get ENV1 register.
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRENV1, uiMot)
        If (RtCode <> 0) Then
            h1px_SetOls = RtCode
            Exit Function
        End If

        ' Set -EndAberr polarity.
        If (wPol <> 0S) Then                 'Polarity specified.
            uiMot = (uiMot Or (128S)) 		'Set bit.
        Else                                        'Listen specified.
            ' Not is applied to the Short 128S, giving FF7FH, which widens with sign extension to
            ' FFFFFF7FH. So only bit 7 of the 32-bit ENV1 value is cleared.
            uiMot = (uiMot And Not (128S))     	'Clear bit.
        End If

        ' Set state.
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRENV1, uiMot)
        h1px_SetOls = RtCode

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetDls()
    '------------------------------------------------------------------------------
    Public Function h1px_SetDls(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                ByVal wEnbl As Short, ByVal wPol As Short, ByVal wStop As Short, _
                                ByVal wLtc As Short) As Integer
        ' uiMot holds ENV1 and uiMod holds MD. Both are read before either is written.
        Dim uiMot As Integer
        Dim uiMod As Integer
        Dim RtCode As Integer

        RtCode = 0

        '-- input parameter check --
        If (wMid > 63S) Then
            h1px_SetDls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        If (wEnbl > 1S) Then
            h1px_SetDls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        If (wPol > 1S) Then
            h1px_SetDls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        If (wStop > 1S) Then
            h1px_SetDls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        If (wLtc > 1S) Then
            h1px_SetDls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        '-- Set operation mode --
        ' Get operation mode.
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRMD, uiMod)
        If (RtCode <> 0) Then
            h1px_SetDls = (RtCode)
            Exit Function
        End If

        '-- Get ORG mode control.
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRENV1, uiMot)
        If (RtCode <> 0) Then
            h1px_SetDls = (RtCode)
            Exit Function
        End If

        ' wEnbl 1 sets MD bit 8 and writes ENV1 bits 4 (wStop), 5 (wLtc) and 6 (wPol). wEnbl 0
        ' clears MD bit 8 and writes only bit 6, so bits 4 and 5 keep whatever they held.
        If (wEnbl = 1S) Then
            uiMod = (uiMod Or (&H100S))	'Enable DLS.
            If (wStop = 1S) Then
                uiMot = (uiMot Or (&H10S))                  'Stop EndAberr.
            Else
                uiMot = (uiMot And Not (&H10S))         	'Not Stop EndAberr.
            End If

            If (wLtc = 1S) Then
                uiMot = (uiMot Or (&H20S))                  'Output LTC.
            Else
                uiMot = (uiMot And Not (&H20S))       'Not Output LTC.
            End If

            If (wPol = 1S) Then
                ' Example: ENV1 0 with wEnbl 1, wStop 1, wLtc 0 and wPol 1 gives 10H + 40H = 50H.
                uiMot = (uiMot Or (&H40S))			        'Output logicial 1.
            Else
                uiMot = (uiMot And Not (&H40S))       'Output logicial 0.
            End If
        Else
            uiMod = (uiMod And Not (&H100S))        'Not enable DLS.
            If (wPol = 1S) Then
                uiMot = (uiMot Or (&H40S)) 			    'Output logicial 1.
            Else
                uiMot = (uiMot And Not (&H40S))         'Output logicial 0.
            End If
        End If

        '-- Set operation mode --
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRMD, uiMod)
        ' MD is written before ENV1. If the MD write fails, ENV1 is not written.
        If (RtCode <> 0) Then
            h1px_SetDls = (RtCode)
            Exit Function
        End If

        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRENV1, uiMot)

        h1px_SetDls = (RtCode)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetLtc()
    '------------------------------------------------------------------------------
    Public Function h1px_SetLtc(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                ByVal wPol As Short) As Integer
        ' Changes only ENV1 bit 23.
        Dim uiMot As Integer                                       'Temporary value
        Dim wRtc As Integer

        wRtc = 0

        '-- Input parameter check --
        If (wMid > 63S) Then
            h1px_SetLtc = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        If (wPol > 1S) Then
            h1px_SetLtc = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        '-- Set polarity --
        ' Get ORG mode control.
        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRENV1, uiMot)
        If (wRtc <> 0) Then
            h1px_SetLtc = wRtc
            Exit Function
        End If

        ' Set LTC polarity.
        If (wPol <> 0S) Then
            uiMot = (uiMot Or &H800000)     '1: Enable LTC.
        Else                                                      '0: Disable LTC.
            ' &HFF7FFFFF clears bit 23 (800000H) and keeps all other bits.
            uiMot = (uiMot And &HFF7FFFFF)
        End If

        ' Set ENV1 register.
        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRENV1, uiMot)
        h1px_SetLtc = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetClr()
    '------------------------------------------------------------------------------
    Public Function h1px_SetClr(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                ByVal wPol As Short, ByVal wCtr As Short) As Integer
        ' uiMot holds ENV1 (CLR polarity, bits 20 and 21) and uiCtr holds ENV3 (CLR input, bits 16
        ' to 18).
        Dim uiMot As Integer
        Dim uiCtr As Integer
        Dim RtCode As Integer

        RtCode = 0

        '-- Input parameter check --
        If (wMid > 63S) Then
            h1px_SetClr = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        ' wPol 0..3 is a two-bit value that maps straight onto ENV1 bits 20 and 21.
        If (wPol > 3S) Then
            h1px_SetClr = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        ' wCtr 0..7 fits the three bits 16 to 18 of ENV3.
        If (wCtr > 7S) Then
            h1px_SetClr = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        '-- Set CLR Polarity --
        ' Get ORG mode control.
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRENV1, uiMot)
        If (RtCode <> 0) Then
            h1px_SetClr = (RtCode)
            Exit Function
        End If

        ' Get ORG mode.
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRENV3, uiCtr)
        If (RtCode <> 0) Then
            h1px_SetClr = (RtCode)
            Exit Function
        End If

        ' Set CLR polarity.
        uiMot = (uiMot And (&HFFCFFFFF))  '1.Clear polarity bits.
        Select Case wPol
            Case 0S
                '' Polarity unchange.
            Case 1S
                ' &H100000 and &H200000 are the bit 20 and bit 21 masks that &HFFCFFFFF cleared
                ' above. wPol 3 sets both bits and wPol 0 leaves both clear.
                uiMot = (uiMot Or (&H100000))          '2.Set bit 20.
            Case 2S
                uiMot = (uiMot Or (&H200000))            '3.Set bit 21.
            Case 3S
                uiMot = (uiMot Or (&H100000 Or &H200000))    '4.Set bits 20 and 21.
        End Select

        ' Set CLR input register.
        uiCtr = (uiCtr And (&HFFF8FFFF))
        ' &HFFF8FFFF on the line above clears bits 16 to 18, and wCtr * 2 ^ 16 fills them.
        ' Example: wCtr 5 gives 50000H, so ENV3 00700002H becomes 00750002H.
        uiCtr = (uiCtr Or CLng(wCtr * 2 ^ 16))

        ' Set polarity.
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRENV1, uiMot)
        ' ENV1 is written first, and ENV3 only after that write succeeds.
        If (RtCode <> 0) Then
            h1px_SetClr = (RtCode)
            Exit Function
        End If

        ' Set uiCtr value.
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRENV3, uiCtr)

        h1px_SetClr = (RtCode)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetCmp()
    '------------------------------------------------------------------------------
    Public Function h1px_SetCmp(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                ByVal wCtr As Short, ByVal wCon As Short, ByVal wIndex As Short, _
                                ByVal lCmp As Integer) As Integer
        ' ENV4 value. This function changes bits 16 to 23, while h1px_SetSls changes bits 0 to 15,
        ' so the two settings do not disturb each other.
        Dim uiMot As Integer
        Dim RtCode As Integer

        RtCode = 0

        '-- input parameter check --
        If (wMid > 63S) Then
            h1px_SetCmp = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        ' wCtr 0..2 selects the compared input and goes into ENV4 bits 16 and 17.
        If (wCtr > 2S) Then
            h1px_SetCmp = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        ' wCon 0..5 is accepted for wIndex 0. wIndex 1 narrows it to 0..3 below.
        If (wCon > 5S) Then
            h1px_SetCmp = ILLEGAL_PARAM		 					'Error: Illegal parameter
            Exit Function
        End If

        If (wIndex > 1) Then
            h1px_SetCmp = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        '' Check condition.
        If (wIndex = 1S) Then

            '' Error check.
            If (wCtr <> 2S) Then
                ' wIndex 1 is accepted only together with wCtr 2.
                h1px_SetCmp = ILLEGAL_PARAM 						'Error: Illegal parameter
                Exit Function
            End If

            ' With wIndex 1, the compare value must lie in 0..32767.
            If ((lCmp < 0S) Or (lCmp > 32767S)) Then
                h1px_SetCmp = ILLEGAL_PARAM 						'Error: Illegal parameter
                Exit Function
            End If

            If (wCon > 3S) Then
                h1px_SetCmp = ILLEGAL_PARAM 						'Error: Illegal parameter
                Exit Function
            End If

        Else

            '' Error check.
            If (wCtr = 2S) Then
                If ((lCmp < 0S) Or (lCmp > 32767S)) Then
                    h1px_SetCmp = ILLEGAL_PARAM 					'Error: Illegal parameter
                    Exit Function
                End If
            Else
                ' The other inputs take the signed 28-bit range -134217728..134217727, the same
                ' range h1px_WritPos and counters 1 and 2 of h1px_WritCtr use.
                If ((lCmp < -134217728) Or (lCmp > 134217727)) Then
                    h1px_SetCmp = ILLEGAL_PARAM 					'Error: Illegal parameter
                    Exit Function
                End If
            End If
        End If

        '-- Set CMP --
        ' Read ENV4 register.
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRENV4, uiMot)
        ' A failed read stops before any write, so the condition and the compare data stay as they
        ' were.
        If (RtCode <> 0) Then
            h1px_SetCmp = (RtCode)
            Exit Function
        End If

        ' Set CMP input register.
        uiMot = (uiMot And (&HFF00FFFF))
        ' &HFF00FFFF on the line above clears bits 16 to 23. wCtr then fills bits 16 and 17, and
        ' the condition goes into bits 18 and up.
        uiMot = (uiMot Or CLng(wCtr * 2 ^ 16))

        ' Set CMP condition.
        If (wIndex = 0S) Then
            ' Example: wCtr 1 and wCon 5 give 10000H Or 140000H = 150000H in bits 16 to 23.
            uiMot = (uiMot Or CLng(wCon * 2 ^ 18))
        Else 			'1 -> 2.
            ' With wIndex 1, wCon 1..3 become 8..10 before the shift. So wCtr 2 and wCon 3 give
            ' 20000H Or 280000H = 2A0000H, while wCon 0 leaves the condition field at 0.
            If (wCon <> 0S) Then
                wCon += 7S
                uiMot = uiMot Or CLng(wCon * 2 ^ 18)
            End If
        End If			'Set mode.

        ' Set ENV4 register.
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRENV4, uiMot)
        ' CMP3 is written only after ENV4 succeeds. h1px_SetSls uses CMP1 and CMP2, so the two
        ' functions do not share a compare register.
        If (RtCode <> 0) Then
            h1px_SetCmp = (RtCode)
            Exit Function
        End If

        ' Set CMPData.
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRCMP3, lCmp)

        h1px_SetCmp = (RtCode)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetEz()
    '------------------------------------------------------------------------------
    Public Function h1px_SetEz(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                               ByVal wCount As Short, ByVal wPol As Short) As Integer
        ' uiMot holds ENV2 (Ez polarity, bit 12) and uiCtr holds ENV3 (Ez count, bits 4 to 7).
        Dim uiMot As Integer
        Dim uiCtr As Integer
        Dim RtCode As Integer

        RtCode = 0

        '-- Input parameter check --
        If (wMid > 63S) Then
            h1px_SetEz = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        ' wCount 0..15 fits the four bits 4 to 7 of ENV3.
        If (wCount > 15S) Then
            h1px_SetEz = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        If (wPol > 1S) Then
            h1px_SetEz = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        '-- Set Ez Polarity --
        ' Read ENV2 register.
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRENV2, uiMot)
        If (RtCode <> 0) Then
            h1px_SetEz = (RtCode)
            Exit Function
        End If

        ' Read ENV3 register.
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRENV3, uiCtr)
        If (RtCode <> 0) Then
            h1px_SetEz = (RtCode)
            Exit Function
        End If

        ' Set Ez polarity.
        If (wPol = 1S) Then
            ' &H1000S is the positive Short 4096, which is bit 12. Its Not is EFFFH, which widens
            ' to FFFFEFFFH, so clearing touches nothing else.
            uiMot = (uiMot Or &H1000S)    	'1: 1 enable Ez.
        Else                                        	'0: 0 enable Ez.
            uiMot = (uiMot And Not &H1000S)
        End If

        ' Set Ez count.
        uiCtr = uiCtr And &HFFFFFF0F
        ' The mask on the line above clears bits 4 to 7. Example: wCount 3 gives 30H, so ENV3
        ' 00700002H becomes 00700032H.
        uiCtr = uiCtr Or CLng(wCount * 2 ^ 4)

        ' Set ENV2 and ENV3 registers.
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRENV2, uiMot)
        ' Both writes are always attempted and their codes are ORed. A failed ENV2 write does not
        ' stop the ENV3 write.
        RtCode = (RtCode Or mct110_wPclReg(hDevID, 0S, wMid, WRENV3, uiCtr))
        If (RtCode <> 0) Then
            h1px_SetEz = (RtCode)
            Exit Function
        End If

        h1px_SetEz = (RtCode)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetInpos()
    '------------------------------------------------------------------------------
    Public Function h1px_SetInpos(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                  ByVal wEnbl As Short, ByVal wPol As Short) As Integer
        ' uiMod holds MD (bit 9, enable) and uiMot holds ENV1 (bit 22, edge).
        Dim uiMot As Integer
        Dim uiMod As Integer
        Dim RtCode As Integer

        RtCode = 0

        '-- Input parameter check --
        If (wMid > 63S) Then
            h1px_SetInpos = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        If (wEnbl > 1S) Then
            h1px_SetInpos = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        If (wPol > 1S) Then
            h1px_SetInpos = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        '-- Set INPOS --
        ' Get register (Operation mode).
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRMD, uiMod)
        If (RtCode <> 0) Then
            h1px_SetInpos = (RtCode)
            Exit Function
        End If

        ' Get register (ENV1).
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRENV1, uiMot)
        If (RtCode <> 0) Then
            h1px_SetInpos = (RtCode)
            Exit Function
        End If

        ' Set operation mode(In fact, enable/disable is set by the mechanical setting.)
        If (wEnbl = 1S) Then
            ' The enable is MD bit 9 (200H).
            uiMod = (uiMod Or (&H200))         'Enable.
        Else
            uiMod = (uiMod And Not (&H200))
        End If

        ' Set startup edge.
        If (wPol = 1S) Then
            ' The edge is ENV1 bit 22 (400000H). The IRENV1 start value has it set.
            uiMot = (uiMot Or (&H400000))      '+0.+1.
        Else
            uiMot = (uiMot And Not (&H400000))  '+1.+0.
        End If

        '-- Set mode --
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRMD, uiMod)
        ' MD is written before ENV1. If the MD write fails, ENV1 is not written.
        If (RtCode <> 0) Then
            h1px_SetInpos = (RtCode)
            Exit Function
        End If

        ' Set register ENV1.
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRENV1, uiMot)

        h1px_SetInpos = (RtCode)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetSvAlm()
    '------------------------------------------------------------------------------
    Public Function h1px_SetSvAlm(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                  ByVal wPol As Short, ByVal wStop As Short) As Integer
        ' Changes ENV1 bit 9 (ALM polarity, 200H) and bit 8 (ALM stop, 100H), and leaves the rest
        ' as read.
        Dim uiMot As Integer
        Dim RtCode As Integer

        RtCode = 0

        '-- Input parameter check --
        If (wMid > 63S) Then
            h1px_SetSvAlm = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        If (wPol > 1S) Then
            h1px_SetSvAlm = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        If (wStop > 1S) Then
            h1px_SetSvAlm = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        '-- Set ALM --
        ' Read ENV1 register.
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRENV1, uiMot)
        If (RtCode <> 0) Then
            h1px_SetSvAlm = (RtCode)
            Exit Function
        End If

        ' Set ALM polarity.
        If (wPol <> 0S) Then
            uiMot = (uiMot Or &H200S)
        Else
            ' Not &H200S is FDFFH, which widens to FFFFFDFFH, so only bit 9 is cleared.
            uiMot = (uiMot And Not (&H200S))
        End If

        ' Set ALM stop.
        If (wStop <> 0S) Then
            uiMot = (uiMot Or &H100S)
        Else
            uiMot = (uiMot And Not (&H100S))
        End If

        ' Set service register.
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRENV1, uiMot)
        h1px_SetSvAlm = (RtCode)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetSvCtrCl()
    '------------------------------------------------------------------------------
    Public Function h1px_SetSvCtrCl(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                    ByVal wEnbl As Short) As Integer
        ' Changes ENV1 bits 10 and 11 only.
        Dim uiMot As Integer
        Dim RtCode As Integer

        RtCode = 0

        '-- Input parameter check --
        If (wMid > 63S) Then
            h1px_SetSvCtrCl = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        ' wEnbl 0..3 is a two-bit value.
        If (wEnbl > 3S) Then
            h1px_SetSvCtrCl = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        ' Read ENV1 register.
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRENV1, uiMot)
        If (RtCode <> 0) Then
            h1px_SetSvCtrCl = (RtCode)
            Exit Function
        End If

        '-- Set counter clear --
        uiMot = (uiMot And (&HFFFFF3FF))
        ' The mask on the line above clears bits 10 and 11 first, so each case only sets bits.
        ' Case 0 leaves both clear, 1 sets bit 11 (800H), 2 sets bit 10 (400H) and 3 sets both
        ' (C00H).
        Select Case wEnbl
            Case 0S
            Case 1S
                '' CR LOC only
                uiMot = (uiMot Or &H800S)
            Case 2S
                '' CL OVD only
                uiMot = (uiMot Or &H400S)
            Case 3S
                uiMot = (uiMot Or &HC00S)
        End Select

        ' Set service register.
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRENV1, uiMot)
        h1px_SetSvCtrCl = (RtCode)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetSvRdy()
    '------------------------------------------------------------------------------
    Public Function h1px_SetSvRdy(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                  ByVal wPol As Short) As Integer
        ' Changes only ENV1 bit 24.
        Dim uiMot As Integer
        Dim RtCode As Integer

        RtCode = 0

        If (wMid > 63S) Then
            h1px_SetSvRdy = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        If (wPol > 1S) Then
            h1px_SetSvRdy = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        ' Read ENV1 register.
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRENV1, uiMot)
        If (RtCode <> 0) Then
            h1px_SetSvRdy = (RtCode)
            Exit Function
        End If

        ' Set RDY polarity.
        If (wPol <> 0S) Then
            ' CInt(2 ^ 24) is 16777216, which is 1000000H or bit 24. Its Not, FEFFFFFFH, clears
            ' that bit alone.
            uiMot = (uiMot Or CInt(2 ^ 24))		'Enable RDY.
        Else
            uiMot = (uiMot And Not CInt(2 ^ 24)) 'Disable RDY.
        End If

        ' Set service register.
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRENV1, uiMot)
        h1px_SetSvRdy = (RtCode)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetCmdPulse()
    '------------------------------------------------------------------------------
    Public Function h1px_SetCmdPulse(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                     ByVal wCmdPls As Short) As Integer
        ' Replaces ENV1 bits 0 to 2 with one of two patterns.
        Dim uiMot As Integer
        Dim RtCode As Integer

        RtCode = 0

        '-- Input parameter check --
        If (wMid > 63S) Then
            h1px_SetCmdPulse = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        If (wCmdPls > 1S) Then
            h1px_SetCmdPulse = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        '-- Set command pulse mode --
        ' Read ENV1 register.
        RtCode = mct110_rPclReg(hDevID, 0S, wMid, RRENV1, uiMot)
        If (RtCode <> 0) Then
            h1px_SetCmdPulse = (RtCode)
            Exit Function
        End If

        ' Not &H7S is FFF8H, which widens to FFFFFFF8H and clears bits 0 to 2 before one of them
        ' is set.
        uiMot = (uiMot And Not &H7S)

        ' Set command pulse mode.
        If (wCmdPls = 0S) Then
            ' wCmdPls 0 sets bit 2 and 1 sets bit 1. Example: ENV1 10434004H with wCmdPls 1
            ' becomes 10434002H.
            uiMot = (uiMot Or &H4S)
        Else
            uiMot = (uiMot Or &H2S)
        End If

        ' Set service register.
        RtCode = mct110_wPclReg(hDevID, 0S, wMid, WRENV1, uiMot)
        h1px_SetCmdPulse = (RtCode)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetAccProfile()
    '------------------------------------------------------------------------------
    Public Function h1px_SetAccProfile(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                       ByVal wPro As Short) As Integer
        ' Changes only MD bit 10 (400H).
        Dim wRtc As Integer
        Dim uiMot As Integer

        wRtc = 0

        '-- Input parameter check --
        If (wMid > 63S) Then
            h1px_SetAccProfile = ILLEGAL_PARAM 					'Error: Illegal parameter
            Exit Function
        End If

        If (wPro > 1S) Then
            h1px_SetAccProfile = ILLEGAL_PARAM 					'Error: Illegal parameter
            Exit Function
        End If

        '-- Set Profile mode --
        ' Read operation mode.
        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRMD, uiMot)
        If (wRtc <> 0) Then
            h1px_SetAccProfile = wRtc
            Exit Function
        End If

        ' Set Profile mode.
        If (wPro = 1S) Then
            uiMot = uiMot Or &H400S           '1: S-Curve.
        Else
            uiMot = (uiMot And Not &H400S)   '0: Linear.
        End If

        ' Set service register.
        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRMD, uiMot)
        h1px_SetAccProfile = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetAutoDec()
    '------------------------------------------------------------------------------
    Public Function h1px_SetAutoDec(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                    ByVal wAuto As Short) As Integer
        ' Changes only MD bit 12 (1000H).
        Dim wRtc As Integer
        Dim uiMot As Integer

        wRtc = 0

        '-- Input parameter check --
        If (wMid > 63S) Then
            h1px_SetAutoDec = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        If (wAuto > 1S) Then
            h1px_SetAutoDec = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        '-- Set decelerating point set mode --
        ' Read operation mode.
        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRMD, uiMot)
        If (wRtc <> 0) Then
            h1px_SetAutoDec = wRtc
            Exit Function
        End If

        ' Set decelerating point mode.
        If (wAuto = 1S) Then
            uiMot = (uiMot Or &H1000S)    	'1: Auto.
        Else
            uiMot = (uiMot And Not &H1000S) '0: Manual.
        End If

        ' Set service register.
        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRMD, uiMot)
        h1px_SetAutoDec = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetSls()
    '------------------------------------------------------------------------------
    Public Function h1px_SetSls(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                ByVal lPsl As Integer, ByVal lMsl As Integer, ByVal wEnbl As Short, _
                                ByVal wStop As Short) As Integer
        ' uiCtr holds ENV4. Only its low 16 bits change, so bits 16 to 23 set by h1px_SetCmp are
        ' kept.
        Dim wRtc As Integer
        Dim uiCtr As Integer

        wRtc = 0

        '-- Input parameter check --
        If (wMid > 63S) Then
            h1px_SetSls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        ' Enabling needs lPsl greater than lMsl. Disabling accepts any pair, since the limits are
        ' not written then.
        If ((wEnbl = 1S) And (lPsl <= lMsl)) Then
            h1px_SetSls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        If ((wEnbl = 1S) And (lPsl <= lMsl)) Then
            h1px_SetSls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        If (wEnbl > 1S) Then
            h1px_SetSls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        If (wStop > 1S) Then
            h1px_SetSls = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        '-- Set software limit --
        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRENV4, uiCtr)
        If (wRtc <> 0) Then
            h1px_SetSls = (wRtc)
            Exit Function
        End If

        If (wEnbl = 0S) Then           	'Disable soft limit
            ' Disabling clears the low 16 bits and leaves CMP1 and CMP2 as they were.
            uiCtr = uiCtr And CInt(&HFFFF0000)
        Else                        			'Enable soft limit
            ' CMP1 gets lPsl and CMP2 gets lMsl. Both are written before ENV4, so a failed limit
            ' write leaves ENV4 unchanged.
            wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRCMP1, lPsl)          			'Set soft limit
            If (wRtc <> 0) Then
                h1px_SetSls = (wRtc)
                Exit Function
            End If

            wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRCMP2, lMsl)
            If (wRtc <> 0) Then
                h1px_SetSls = (wRtc)
                Exit Function
            End If

            uiCtr = uiCtr And &HFFFF0000
            ' wStop picks one of two fixed low-word patterns, 5858H or 3838H, and the pattern
            ' fills all of bits 0 to 15.
            If (wStop = 1S) Then
                uiCtr = uiCtr Or &H5858S
            Else
                uiCtr = uiCtr Or &H3838S
            End If
        End If

        ' Written on both the enable and disable paths. This is the only write on the disable
        ' path.
        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRENV4, uiCtr)
        h1px_SetSls = (wRtc)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetCtr3()
    '------------------------------------------------------------------------------
    Public Function h1px_SetCtr3(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                 ByVal wSrc As Short) As Integer
        ' Replaces the counter 3 source field, bits 10 to 12 of ENV2.
        Dim wRtc As Integer
        Dim uiCtr As Integer

        wRtc = 0

        '-- Input parameter check --
        If (wMid > 63S) Then
            h1px_SetCtr3 = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        ' wSrc 0..4 fits the three-bit field.
        If (wSrc > 4S) Then
            h1px_SetCtr3 = ILLEGAL_PARAM 							'Error: Illegal parameter
            Exit Function
        End If

        '-- Set counter 3 source --
        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRENV2, uiCtr)
        If (wRtc <> 0) Then
            h1px_SetCtr3 = (wRtc)
            Exit Function
        End If

        ' &HFFFFE3FF clears bits 10 to 12.
        uiCtr = uiCtr And (&HFFFFE3FF)

        ' Example: wSrc 2 gives 800H, so ENV2 4FFH (the IRENV2 start value) becomes 8FFH.
        uiCtr = uiCtr Or CLng(wSrc * 2 ^ 10)
        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRENV2, uiCtr)
        h1px_SetCtr3 = (wRtc)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetFHAdj()
    '------------------------------------------------------------------------------
    Public Function h1px_SetFHAdj(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                 ByVal wEnbl As Short) As Integer
        ' Changes only MD bit 17.
        Dim wRtc As Integer
        Dim uiMot As Integer

        wRtc = 0

        ' Check Input Parameter.
        If (wMid > 63S) Then
            h1px_SetFHAdj = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        If (wEnbl > 1S) Then
            h1px_SetFHAdj = ILLEGAL_PARAM 						'Error: Illegal parameter
            Exit Function
        End If

        ' Set FH Adjust
        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRMD, uiMot)
        If (wRtc <> 0) Then
            h1px_SetFHAdj = (wRtc)
            Exit Function
        End If

        ' The bit works inverted: wEnbl 0 sets MD bit 17 (20000H) and wEnbl 1 clears it.
        If (wEnbl = 0S) Then
            '' Disable
            uiMot = (uiMot Or &H20000)
        Else
            '' Enable
            uiMot = (uiMot And Not &H20000)
        End If

        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRMD, uiMot)
        h1px_SetFHAdj = (wRtc)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_ReadMainSts()
    '------------------------------------------------------------------------------
    Public Function h1px_ReadMainSts(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                     ByRef wSts As Short) As Integer
        Dim wRdm As Short
        Dim wRtc As Integer

        ' &HFFFFS is -1 as a Short. wSts receives it before any check, so an ILLEGAL_PARAM return
        ' or a failed status read leaves wSts at -1.
        wRdm = &HFFFFS
        wRtc = 0

        wSts = wRdm

        If (wMid > 63S) Then
            h1px_ReadMainSts = ILLEGAL_PARAM
            Exit Function
        End If

        wRtc = mct110_rPclMsts(hDevID, 0S, wMid, wRdm)
        If (wRtc <> 0) Then
            h1px_ReadMainSts = wRtc
            Exit Function
        End If

        ' When bit 1 is set, INTRS is sent to the module before returning. If that command fails,
        ' wSts stays -1 even though the status read succeeded.
        If (wRdm And &H2S) Then
            ''Fix Module status.
            wRtc = (mct110_wPclCmd(hDevID, 0S, wMid, INTRS))
            If (wRtc <> 0) Then
                h1px_ReadMainSts = wRtc
                Exit Function
            End If
            ' The returned word is the status read before INTRS was sent, so bit 1 is still set in
            ' it.
            wSts = wRdm
            h1px_ReadMainSts = wRtc
            Exit Function
        End If

        ''Set register in function.
        wSts = wRdm
        h1px_ReadMainSts = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_ReadErrorSts()
    '------------------------------------------------------------------------------
    Public Function h1px_ReadErrorSts(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                      ByRef dwSts As Integer) As Integer
        Dim dwRdm As Integer
        Dim wRtc As Integer

        ' &HFFFFFFFF is the Integer -1. dwSts holds it on every error path and is overwritten only
        ' when the read returns 0.
        dwRdm = &HFFFFFFFF
        wRtc = 0
        dwSts = dwRdm

        If (wMid > 63S) Then
            h1px_ReadErrorSts = ILLEGAL_PARAM 					'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RREST, dwRdm)
        If (wRtc = 0) Then
            dwSts = dwRdm
        End If

        h1px_ReadErrorSts = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_ReadEventSts()
    '------------------------------------------------------------------------------
    Public Function h1px_ReadEventSts(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                  ByRef dwSts As Integer) As Integer
        Dim dwRdm As Integer
        Dim wRtc As Integer

        dwRdm = &HFFFFFFFF
        wRtc = 0
        dwSts = dwRdm

        If (wMid > 63S) Then
            h1px_ReadEventSts = ILLEGAL_PARAM 					'Error: Illegal parameter
            Exit Function
        End If

        ' Same pattern as h1px_ReadErrorSts, but reads the RRIST register.
        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRIST, dwRdm)
        If (wRtc = 0) Then
            dwSts = dwRdm
        End If

        h1px_ReadEventSts = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_ReadExSts()
    '------------------------------------------------------------------------------
    Public Function h1px_ReadExSts(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                   ByRef dwSts As Integer) As Integer
        Dim dwRdm As Integer
        Dim wRtc As Integer

        dwRdm = &HFFFFFFFF
        wRtc = 0
        dwSts = dwRdm

        If (wMid > 63S) Then
            h1px_ReadExSts = ILLEGAL_PARAM 					'Error: Illegal parameter
            Exit Function
        End If

        ' Same pattern as h1px_ReadErrorSts, but reads the RRSTS register.
        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRSTS, dwRdm)
        If (wRtc = 0) Then
            dwSts = dwRdm
        End If

        h1px_ReadExSts = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_ReadOutp()
    '------------------------------------------------------------------------------
    Public Function h1px_ReadOutp(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                  ByRef byOutp As Byte) As Integer
        Dim byRds As Byte
        Dim wRtc As Integer

        ' byOutp is 0 on the error paths, unlike the -1 the status readers leave.
        byRds = &H0S
        wRtc = 0
        byOutp = byRds

        If (wMid > 63S) Then
            h1px_ReadOutp = ILLEGAL_PARAM 					'Error: Illegal parameter
            Exit Function
        End If

        wRtc = wRtc Or mct110_rPclPort(hDevID, 0S, wMid, byRds)
        If (wRtc = 0) Then
            ' And &HFS keeps port bits 0 to 3, the bits the servo functions set and clear.
            ' Example: a port value of F5H gives 5.
            byOutp = byRds And &HFS
        End If

        h1px_ReadOutp = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_ReadSpd()
    '------------------------------------------------------------------------------
    Public Function h1px_ReadSpd(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                             ByRef dwSpd As Integer) As Integer
        Dim wRtc As Integer
        Dim uiMot As Integer

        wRtc = 0
        ' dwSpd is 0 on the error paths.
        uiMot = 0
        dwSpd = uiMot

        If (wMid > 63S) Then
            h1px_ReadSpd = ILLEGAL_PARAM  			'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRSPD, uiMot)
        If (wRtc = 0) Then
            ' &H1FFFF (131071) keeps bits 0 to 16. Example: 12345678H gives 5678H.
            uiMot = uiMot And &H1FFFF
            dwSpd = uiMot
        End If

        h1px_ReadSpd = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_ReadCtr()
    '------------------------------------------------------------------------------
    Public Function h1px_ReadCtr(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                 ByVal wCtr As Short, ByRef lValue As Integer) As Integer
        Dim wRtc As Integer
        Dim uiMot As Integer

        wRtc = 0
        ' lValue is -1 on the error paths and is overwritten only on a successful read.
        uiMot = &HFFFFFFFF
        lValue = uiMot

        '-- Input Parameter Check --
        If (wMid > 63S) Then
            h1px_ReadCtr = ILLEGAL_PARAM 				'Error: Illegal parameter
            Exit Function
        End If

        ' Counter numbers start at 1, so only 1..3 are accepted and 0 is rejected.
        If ((wCtr = 0S) Or (wCtr > 3S)) Then
            h1px_ReadCtr = ILLEGAL_PARAM 				'Error: Illegal parameter
            Exit Function
        End If

        '-- Read Counter --
        Select Case wCtr
            Case 1S
                wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRCUN1, uiMot)
            Case 2S
                wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRCUN2, uiMot)
            Case 3S
                wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRCUN3, uiMot)
        End Select

        ' wRtc can only be 0 here when one of the three cases ran and its read succeeded.
        If (wRtc = 0) Then
            lValue = uiMot
        End If

        h1px_ReadCtr = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetFLSpd()
    '------------------------------------------------------------------------------
    Public Function h1px_SetFLSpd(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                  ByVal dwRfl As Integer) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_SetFLSpd = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' Accepts 1..100000, the same FL range that h1px_CalAccRate and h1px_CalDecPoint check.
        If ((dwRfl = 0S) Or (100000 < dwRfl)) Then
            h1px_SetFLSpd = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRFL, dwRfl)
        h1px_SetFLSpd = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetAuxSpd()
    '------------------------------------------------------------------------------
    Public Function h1px_SetAuxSpd(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                  ByVal dwRfa As Integer) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_SetAuxSpd = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' Same 1..100000 range as FL, but written to the FA register.
        If ((dwRfa = 0S) Or (100000 < dwRfa)) Then
            h1px_SetAuxSpd = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRFA, dwRfa)
        h1px_SetAuxSpd = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetAccRate()
    '------------------------------------------------------------------------------
    Public Function h1px_SetAccRate(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                    ByVal dwRur As Integer) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_SetAccRate = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' Accepts 1..65535. h1px_CalAccRate only returns values in this range, so its result can
        ' be passed here directly.
        If ((dwRur = 0S) Or (65535 < dwRur)) Then
            h1px_SetAccRate = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRUR, dwRur)
        h1px_SetAccRate = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetDecRate()
    '------------------------------------------------------------------------------
    Public Function h1px_SetDecRate(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                    ByVal dwRdr As Integer) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_SetDecRate = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' Only the upper bound 65535 is checked here, so a zero rate is accepted.
        If (dwRdr > 65535) Then
            h1px_SetDecRate = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRDR, dwRdr)
        h1px_SetDecRate = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetMult()
    '------------------------------------------------------------------------------
    Public Function h1px_SetMult(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                 ByVal dwRmg As Integer) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_SetMult = ILLEGAL_PARAM 				'Error: Illegal parameter
            Exit Function
        End If

        ' Accepts 1..2047, the same range h1px_CalDecPoint checks for dwRmg.
        If ((dwRmg = 0S) Or (2047 < dwRmg)) Then
            h1px_SetMult = ILLEGAL_PARAM 				'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRMG, dwRmg)
        h1px_SetMult = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetEventMask()
    '------------------------------------------------------------------------------
    Public Function h1px_SetEventMask(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                      ByVal dwMsk As Integer) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_SetEventMask = ILLEGAL_PARAM 		'Error: Illegal parameter
            Exit Function
        End If

        ' Any set bit from 15 to 31 rejects the mask, so the largest accepted mask is 7FFFH. A
        ' negative value has bit 31 set and is rejected.
        If ((dwMsk And &HFFFF8000) <> 0S) Then
            h1px_SetEventMask = ILLEGAL_PARAM 		'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRIRQ, dwMsk)
        h1px_SetEventMask = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetDecPoint()
    '------------------------------------------------------------------------------
    Public Function h1px_SetDecPoint(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                     ByVal lRdp As Integer) As Integer
        Dim wRtc As Integer

        wRtc = 0

        '-- Input Parameter Check --
        If (wMid > 63S) Then
            h1px_SetDecPoint = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' lRdp is written with no range check. h1px_CalDecPoint produces values from 1 to 16777215
        ' for this register.
        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRDP, lRdp)
        h1px_SetDecPoint = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_WritOpeMode()
    '------------------------------------------------------------------------------
    Public Function h1px_WritOpeMode(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                     ByVal wMode As Short) As Integer
        Dim wTbl As Integer			'Temporary value
        Dim wRtc As Integer			'Temporary value
        Dim uiMot As Integer

        wRtc = 0

        '--- Mid check ---------------------------------
        If (wMid > 63S) Then
            h1px_WritOpeMode = ILLEGAL_PARAM 				      'Error: Illegal parameter
            Exit Function
        End If
        ' 0..127 matches the 128 characters of MOD_TBL.
        If (wMode > 127S) Then
            h1px_WritOpeMode = ILLEGAL_PARAM 				      'Error: Illegal parameter
            Exit Function
        End If
        '--- Mode table check --------------------------
        wTbl = CInt(Val(Mid$(MOD_TBL, (wMode + 1S), 1S)))
        ' wTbl is character wMode + 1 of MOD_TBL (Mid$ counts from 1), where '1' allows the mode
        ' and '0' rejects it. Modes 0, 1 and 2 read '1', mode 3 reads '0' and returns
        ' ILLEGAL_PARAM, and mode 66 reads character 67, which is '1'.
        If (wTbl = 0S) Then
            h1px_WritOpeMode = ILLEGAL_PARAM 				      'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRMD, uiMot)
        If (wRtc <> 0) Then
            h1px_WritOpeMode = (wRtc)                	'Return Status:Read-fail
            Exit Function
        End If

        ' Not &HFF is FFFFFF00H, so only the low byte (the mode field) is cleared. The higher MD
        ' bits written by h1px_SetDls, h1px_SetInpos, h1px_SetAccProfile, h1px_SetAutoDec,
        ' h1px_WritSta, h1px_WritStp and h1px_SetFHAdj survive.
        uiMot = (uiMot And Not &HFF)                                '1.Reset mode control.

        '--- Write Mode --------------------------------
        If (wMode = 66S) Then
            ' Mode 66 is the one value not ORed in directly. &H2041 sets the low byte to 41H and
            ' also sets bit 13 (2000H), so MD 0 becomes 2041H.
            uiMot = (uiMot Or &H2041)                                '2.Set mode 42H with extra control bits.
        Else
            ' For every other allowed mode, the low byte becomes wMode itself. For example, 16
            ' gives 10H.
            uiMot = (uiMot Or wMode)
        End If

        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRMD, uiMot)
        h1px_WritOpeMode = (wRtc)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_WritSta()
    '------------------------------------------------------------------------------
    Public Function h1px_WritSta(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                 ByVal wEnbl As Short, ByVal wTrg As Short) As Integer
        ' Changes MD bit 14 (STA enable) and ENV1 bit 18 (trigger).
        Dim uiMot As Integer
        Dim uiMda As Integer
        Dim wRtc As Integer

        wRtc = 0

        '--- Mid check ---------------------------------
        If (wMid > 63S) Then
            h1px_WritSta = ILLEGAL_PARAM 					  'Error: Illegal parameter
            Exit Function
        End If
        '--- STA parameter check -----------------------
        If (wEnbl > 1S) Then
            h1px_WritSta = ILLEGAL_PARAM 					  'Error: Illegal parameter
            Exit Function
        End If
        If (wTrg > 1S) Then
            h1px_WritSta = ILLEGAL_PARAM 					  'Error: Illegal parameter
            Exit Function
        End If

        '--- Read Mode ---------------------------------
        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRMD, uiMot)
        If (wRtc <> 0) Then
            h1px_WritSta = (wRtc)                            'Return Status:Read-fail
            Exit Function
        End If
        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRENV1, uiMda)
        If (wRtc <> 0) Then
            h1px_WritSta = (wRtc)                            'Return Status:Read-fail
            Exit Function
        End If

        '--- Set STA control ---------------------------
        If (wEnbl = 0S) Then
            uiMot = (uiMot And Not (&H4000))             '1.Disable STA.
        Else
            uiMot = (uiMot Or (&H4000))                  '1.Enable STA.
        End If

        '--- Set Trigger mode --------------------------
        If (wTrg = 0S) Then
            uiMda = (uiMda And Not (&H40000))     '2.Output trigger.
        Else
            uiMda = (uiMda Or (&H40000))          '2.Input trigger.
        End If

        ' MD is written before ENV1. If the MD write fails, ENV1 is not written.
        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRMD, uiMot)       '3.Write Mode.
        If (wRtc <> 0) Then
            h1px_WritSta = (wRtc)                            'Return Status: Write-fail
            Exit Function
        End If
        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRENV1, uiMda)     '4.Write value.
        h1px_WritSta = (wRtc)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_WritStp()
    '------------------------------------------------------------------------------
    Public Function h1px_WritStp(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                 ByVal wEnbl As Short, ByVal wStop As Short, ByVal wOut As Short) As Integer
        ' Changes MD bits 15 (STP enable) and 16 (output form), and ENV1 bit 19 (stop behaviour).
        Dim uiMot As Integer
        Dim uiMda As Integer
        Dim wRtc As Integer

        wRtc = 0

        '--- MidCheck ----------------------------------
        If (wMid > 63S) Then
            h1px_WritStp = ILLEGAL_PARAM 					  'Error: Illegal parameter
            Exit Function
        End If
        '--- STPParameterCheck -------------------------
        If (wEnbl > 1S) Then
            h1px_WritStp = ILLEGAL_PARAM 					  'Error: Illegal parameter
            Exit Function
        End If
        If (wStop > 1S) Then
            h1px_WritStp = ILLEGAL_PARAM 					  'Error: Illegal parameter
            Exit Function
        End If
        If (wOut > 1S) Then
            h1px_WritStp = ILLEGAL_PARAM 					  'Error: Illegal parameter
            Exit Function
        End If

        '--- Read Mode ---------------------------------
        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRMD, uiMot)
        If (wRtc <> 0) Then
            h1px_WritStp = (wRtc)                            'Return Status:Read-fail
            Exit Function
        End If
        wRtc = mct110_rPclReg(hDevID, 0S, wMid, RRENV1, uiMda)
        If (wRtc <> 0) Then
            h1px_WritStp = (wRtc)                            'Return Status:Read-fail
            Exit Function
        End If

        '--- Set STP control ---------------------------
        If (wEnbl = 0S) Then
            uiMot = (uiMot And Not (&H8000))            '1.Disable STP.
        Else
            uiMot = (uiMot Or (&H8000))                 '1.Enable STP.
        End If
        ' wOut selects MD bit 16 (10000H).
        If (wOut = 0S) Then
            uiMot = (uiMot And Not (&H10000))                              '2.CWCCW.
        Else
            uiMot = (uiMot Or (&H10000))                                   '2.PLS/DIR.
        End If

        '--- Set Stop variable -------------------------
        If (wStop = 0S) Then
            uiMda = (uiMda And Not (&H80000))       '3.Pause(Not STOP).
        Else
            uiMda = (uiMda Or (&H80000))            '3.End(STOP).
        End If

        ' MD is written before ENV1. If the MD write fails, ENV1 is not written.
        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRMD, uiMot)       '4.write Mode.
        If (wRtc <> 0) Then
            h1px_WritStp = (wRtc)                            'Return Status: Write-fail
            Exit Function
        End If
        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRENV1, uiMda)     '5.write value.
        h1px_WritStp = (wRtc)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_WritFHSpd()
    '------------------------------------------------------------------------------
    Public Function h1px_WritFHSpd(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                   ByVal dwRfh As Integer) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_WritFHSpd = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' Accepts 1..100000, the same range as FL and FA.
        If ((dwRfh = 0S) Or (100000 < dwRfh)) Then
            h1px_WritFHSpd = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRFH, dwRfh)
        h1px_WritFHSpd = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_WritPos()
    '------------------------------------------------------------------------------
    Public Function h1px_WritPos(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                   ByVal lDst As Integer) As Integer
        Dim wRtc As Integer

        wRtc = 0

        '-- Input Parameter Check --
        If (wMid > 63S) Then
            h1px_WritPos = ILLEGAL_PARAM 				'Error: Illegal parameter
            Exit Function
        End If

        ' Accepts the signed 28-bit range -134217728..134217727, the same range the h1px_Mv*
        ' functions check.
        If ((lDst < -134217728) Or (134217727 < lDst)) Then
            h1px_WritPos = ILLEGAL_PARAM 				'Error: Illegal parameter
            Exit Function
        End If

        '-- Write Position Data --
        wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRMV, lDst)
        h1px_WritPos = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_WritCtr()
    '------------------------------------------------------------------------------
    Public Function h1px_WritCtr(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                  ByVal lPre As Integer, ByVal wCtr As Short) As Integer
        Dim wRtc As Integer

        wRtc = 0

        '-- Input Parameter Check --
        If (wMid > 63S) Then
            h1px_WritCtr = ILLEGAL_PARAM 				'Error: Illegal parameter
            Exit Function
        End If

        If ((wCtr = 0S) Or (wCtr > 3S)) Then
            h1px_WritCtr = ILLEGAL_PARAM 				'Error: Illegal parameter
            Exit Function
        End If

        If (wCtr = 3S) Then
            ' Counter 3 takes the signed 16-bit range -32768..32767. Counters 1 and 2 take the
            ' signed 28-bit range.
            If ((lPre < -32768) Or (32767 < lPre)) Then
                h1px_WritCtr = ILLEGAL_PARAM 			'Error: Illegal parameter
                Exit Function
            End If
        Else
            If ((lPre < -134217728) Or (134217727 < lPre)) Then
                h1px_WritCtr = ILLEGAL_PARAM 			'Error: Illegal parameter
                Exit Function
            End If
        End If

        '-- Write Counter --
        Select Case wCtr
            ' Counters 1 to 3 map to WRCTR1 to WRCTR3 (A3H to A5H).
            Case 1S
                wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRCTR1, lPre)
            Case 2S
                wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRCTR2, lPre)
            Case 3S
                wRtc = mct110_wPclReg(hDevID, 0S, wMid, WRCTR3, lPre)
        End Select

        h1px_WritCtr = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_DecStop()
    '------------------------------------------------------------------------------
    Public Function h1px_DecStop(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_DecStop = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' One module command with no register access. The result is the command's code.
        wRtc = mct110_wPclCmd(hDevID, 0S, wMid, SDSTP)
        h1px_DecStop = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_QuickStop()
    '------------------------------------------------------------------------------
    Public Function h1px_QuickStop(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_QuickStop = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' One module command. It differs from h1px_DecStop only in sending QSTOP instead of SDSTP.
        wRtc = mct110_wPclCmd(hDevID, 0S, wMid, QSTOP)
        h1px_QuickStop = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_EmgStop()
    '------------------------------------------------------------------------------
    Public Function h1px_EmgStop(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_EmgStop = ILLEGAL_PARAM 				'Error: Illegal parameter
            Exit Function
        End If

        ' One module command, CMEMG, sent to this module only.
        wRtc = mct110_wPclCmd(hDevID, 0S, wMid, CMEMG)
        h1px_EmgStop = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_AccStart()
    '------------------------------------------------------------------------------
    Public Function h1px_AccStart(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_AccStart = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' Sends STAUD as a command to one module. h1px_GrpAccStart sends the same command to every
        ' matching module.
        wRtc = mct110_wPclCmd(hDevID, 0S, wMid, STAUD)
        h1px_AccStart = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_CnstStartFH()
    '------------------------------------------------------------------------------
    Public Function h1px_CnstStartFH(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_CnstStartFH = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' Sends STAFH as a command to one module.
        wRtc = mct110_wPclCmd(hDevID, 0S, wMid, STAFH)
        h1px_CnstStartFH = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_CnstStartFL()
    '------------------------------------------------------------------------------
    Public Function h1px_CnstStartFL(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_CnstStartFL = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' Sends STAFL as a command to one module.
        wRtc = mct110_wPclCmd(hDevID, 0S, wMid, STAFL)
        h1px_CnstStartFL = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_MvAccStart()
    '------------------------------------------------------------------------------
    Public Function h1px_MvAccStart(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                  ByVal lDst As Integer) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_MvAccStart = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        If ((lDst < -134217728) Or (134217727 < lDst)) Then
            h1px_MvAccStart = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' Writes lDst to the RMSTUD address, not to WRMV as h1px_WritPos does.
        wRtc = mct110_wPclReg(hDevID, 0S, wMid, RMSTUD, lDst)
        h1px_MvAccStart = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_MvCnstStartFH()
    '------------------------------------------------------------------------------
    Public Function h1px_MvCnstStartFH(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                       ByVal lDst As Integer) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_MvCnstStartFH = ILLEGAL_PARAM 		'Error: Illegal parameter
            Exit Function
        End If

        If ((lDst < -134217728) Or (134217727 < lDst)) Then
            h1px_MvCnstStartFH = ILLEGAL_PARAM 		'Error: Illegal parameter
            Exit Function
        End If

        ' Same as h1px_MvAccStart, but writes to the RMSTFH address.
        wRtc = mct110_wPclReg(hDevID, 0S, wMid, RMSTFH, lDst)
        h1px_MvCnstStartFH = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_MvCnstStartFL()
    '------------------------------------------------------------------------------
    Public Function h1px_MvCnstStartFL(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                       ByVal lDst As Integer) As Integer
        Dim wRtc As Integer

        wRtc = 0

        If (wMid > 63S) Then
            h1px_MvCnstStartFL = ILLEGAL_PARAM 		'Error: Illegal parameter
            Exit Function
        End If

        If ((lDst < -134217728) Or (134217727 < lDst)) Then
            h1px_MvCnstStartFL = ILLEGAL_PARAM 		'Error: Illegal parameter
            Exit Function
        End If

        ' Same as h1px_MvAccStart, but writes to the RMSTFL address.
        wRtc = mct110_wPclReg(hDevID, 0S, wMid, RMSTFL, lDst)
        h1px_MvCnstStartFL = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SetGroup()
    '------------------------------------------------------------------------------
    Public Function h1px_SetGroup(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short, _
                                  ByVal wGroup As Short) As Integer
        ' wGroup from 0 to 8 is accepted. The group is written into bits 4 to 6 of the module's
        ' I/O port, and bits 4 to 6 are forced on before the mask from wGroup is applied. Bits 0 to
        ' 3 (servo on, reset, torque and gain) keep their state.
        Dim byOut As Byte
        Dim wRtc As Integer

        wRtc = 0
        ' The preset is overwritten by the port read below, so it does not affect the value
        ' written.
        byOut = &H70S

        '-- Input Parameter Check --
        If (wMid > 63S) Then
            h1px_SetGroup = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        If (wGroup > 8S) Then
            h1px_SetGroup = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        '-- Set GROUP Control --
        wRtc = wRtc Or mct110_rPclPort(hDevID, 0S, wMid, byOut)
        If (wRtc <> 0) Then
            h1px_SetGroup = (wRtc)            'Return Status:Read-fail
            Exit Function
        End If

        byOut = byOut Or &H70S
        ' Example: for wGroup 3, 3 Xor FFFFH is FFFCH (-4), times 16 is -64, And FFH gives C0H,
        ' and Or 0FH gives CFH. Port 7FH becomes 4FH, so bits 4 to 6 hold 100, the inverse of 011.
        ' For wGroup 0 the mask is FFH and nothing is cleared.
        byOut = byOut And ((((wGroup Xor &HFFFFS) * 2 ^ 4) And &HFFS) Or &HFS)
        ' The read code is ORed with the write code, but a failed read has already returned, so
        ' only the write's code can be nonzero here.
        wRtc = wRtc Or mct110_wPclPort(hDevID, 0S, wMid, byOut)
        h1px_SetGroup = (wRtc)

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_GrpStop()
    '------------------------------------------------------------------------------
    Public Function h1px_GrpStop(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wGroup As Short) As Integer
        Dim wKod As Short
        Dim wRtc As Integer

        wRtc = 0

        If (wGroup > 8S) Then
            h1px_GrpStop = ILLEGAL_PARAM 				'Error: Illegal parameter
            Exit Function
        End If

        ' wGroup * 2 ^ 8 puts the group into bits 8 and up. For groups 0..8 the result fits the
        ' Short, the largest being 2802H.
        wKod = (GRPSTP Or (wGroup * 2 ^ 8))		 '2002:Group stop.

        wRtc = mct110_wCenCmd(hDevID, 0S, wKod)
        If (wRtc <> 0) Then
            h1px_GrpStop = wRtc
        End If

        ' Returns the central command's code. Modules are not touched directly by a group stop.
        h1px_GrpStop = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_GrpAccStart()
    '------------------------------------------------------------------------------
    Public Function h1px_GrpAccStart(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wGroup As Short) As Integer
        Dim byFil As Byte
        Dim wGrp As Short															'Temporary value
        Dim wKod As Short															'Temporary value
        Dim wRtc As Integer														'Temporary value
        Dim wLoc As Short															'Temporary value

        wRtc = 0

        '--- GroupCheck --------------------------------
        If (wGroup > 8S) Then
            h1px_GrpAccStart = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        '--- Loop commiting ----------------------------
        For wLoc = 0S To 63S																'Search address 0000H~003FH.

            '-- Seach board --
            wRtc = mct110_rLclInfo(hDevID, 0S, wLoc, byFil)
            ' A read failure ends the scan at once. Modules already sent STAUD keep it, and no
            ' central group command goes out.
            If (wRtc <> 0) Then
                h1px_GrpAccStart = (wRtc)
                Exit Function
            End If
            If (byFil = 139) Then                                                      'Address, fillter = MCE03.
                wRtc = mct110_rPclMsts(hDevID, 0S, wLoc, wKod)
                If (wRtc <> 0) Then
                    h1px_GrpAccStart = (wRtc)
                    Exit Function
                End If

                ' The group comes from main status bits 12 to 14. For example, 3456H And 7000H
                ' gives 3000H, which divided by 4096 is 3. Values run from 0 to 7, so wGroup 8
                ' matches no module and only the central command is sent.
                wGrp = CShort((wKod And &H7000S) \ 2 ^ 12)
                If (wGrp = wGroup) Then                                                      'Match same group.
                    wRtc = mct110_wPclCmd(hDevID, 0S, wLoc, STAUD)        'Command.
                    If (wRtc <> 0) Then
                        h1px_GrpAccStart = (wRtc)
                        Exit Function
                    End If
                End If
            End If					'Check filter end, then command.
        Next wLoc			'Loop repeat.

        ' Sent only after the whole scan has succeeded. For group 3 this is 2301H.
        wKod = (GRPSTA Or (wGroup * 2 ^ 8))              '2001:Group start.
        wRtc = mct110_wCenCmd(hDevID, 0S, wKod)
        If (wRtc <> 0) Then
            h1px_GrpAccStart = wRtc
        End If
        h1px_GrpAccStart = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_GrpCnstStartFH()
    '------------------------------------------------------------------------------
    Public Function h1px_GrpCnstStartFH(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wGroup As Short) As Integer
        ' Same scan-then-command flow as h1px_GrpAccStart, but sends STAFH to each matching module
        ' before the central GRPSTA command.
        Dim byFil As Byte
        Dim wGrp As Short
        Dim wKod As Short
        Dim wRtc As Integer
        Dim wLoc As Short

        wRtc = 0

        '--- GroupCheck --------------------------------
        If (wGroup > 8S) Then
            h1px_GrpCnstStartFH = ILLEGAL_PARAM 		'Error: Illegal parameter
            Exit Function
        End If

        '--- Loop commiting ----------------------------
        For wLoc = 0S To 63S							'Search address 0000H~003FH.

            '-- Seach board --
            wRtc = mct110_rLclInfo(hDevID, 0S, wLoc, byFil)
            If (wRtc <> 0) Then
                h1px_GrpCnstStartFH = (wRtc)
                Exit Function
            End If
            If (byFil = 139) Then                                         'Address, fillter = MCE03.
                wRtc = mct110_rPclMsts(hDevID, 0S, wLoc, wKod)
                If (wRtc <> 0) Then
                    h1px_GrpCnstStartFH = (wRtc)                    'Return Status:Read-fail
                    Exit Function
                End If
                wGrp = CShort((wKod And &H7000S) \ 2 ^ 12)
                If (wGrp = wGroup) Then                                         'Match same group.
                    ' A failed command ends the function. Modules earlier in the scan have already
                    ' received STAFH.
                    wRtc = mct110_wPclCmd(hDevID, 0S, wLoc, STAFH)
                    If (wRtc <> 0) Then
                        h1px_GrpCnstStartFH = (wRtc)		'Return Status:Write-fail
                        Exit Function
                    End If
                End If
            End If				'Check filter end, Then command.
        Next wLoc				'roop repeat.

        wKod = (GRPSTA Or (wGroup * 2 ^ 8))            '2001:Group start.
        wRtc = mct110_wCenCmd(hDevID, 0S, wKod)
        If (wRtc <> 0) Then
            h1px_GrpCnstStartFH = wRtc
        End If

        h1px_GrpCnstStartFH = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_GrpCnstStartFL()
    '------------------------------------------------------------------------------
    Public Function h1px_GrpCnstStartFL(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wGroup As Short) As Integer
        ' Same scan-then-command flow as h1px_GrpAccStart, but sends STAFL to each matching module
        ' before the central GRPSTA command.
        Dim byFil As Byte																'Temporary value
        Dim wGrp As Short																'Temporary value
        Dim wKod As Short																'Temporary value
        Dim wRtc As Integer															'Temporary value
        Dim wLoc As Short															'Temporary value

        wRtc = 0

        '--- GroupCheck --------------------------------
        If (wGroup > 8S) Then
            h1px_GrpCnstStartFL = ILLEGAL_PARAM 		'Error: Illegal parameter
            Exit Function
        End If

        '--- Loop commiting ----------------------------
        For wLoc = 0S To 63S                                                    'Search address 0000H~003FH.

            '-- Seach board --
            wRtc = mct110_rLclInfo(hDevID, 0S, wLoc, byFil)
            If (wRtc <> 0) Then
                h1px_GrpCnstStartFL = (wRtc)										'Return Status:Read-fail
                Exit Function
            End If
            If (byFil = 139) Then                                         'Address, fillter = MCE03.
                wRtc = mct110_rPclMsts(hDevID, 0S, wLoc, wKod)
                If (wRtc <> 0) Then
                    h1px_GrpCnstStartFL = (wRtc)										'Return Status:Read-fail
                    Exit Function
                End If
                wGrp = CShort((wKod And &H7000S) \ 2 ^ 12)
                If (wGrp = wGroup) Then                                         'Match same group.
                    ' A failed command ends the function. Modules earlier in the scan have already
                    ' received STAFL.
                    wRtc = mct110_wPclCmd(hDevID, 0S, wLoc, STAFL)
                    If (wRtc <> 0) Then
                        h1px_GrpCnstStartFL = (wRtc)      						    'Return Status:Write-fail
                        Exit Function
                    End If
                End If
            End If					'Check filter end, then command.
        Next wLoc            'Loop repeat.

        wKod = (GRPSTA Or (wGroup * 2 ^ 8))                                '2001:Group start.
        wRtc = mct110_wCenCmd(hDevID, 0S, wKod)
        If (wRtc <> 0) Then
            h1px_GrpCnstStartFL = wRtc
        End If
        h1px_GrpCnstStartFL = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SvOn()
    '------------------------------------------------------------------------------
    Public Function h1px_SvOn(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        ' Sets port bit 0 by read-modify-write, so the group bits 4 to 6 and the bit 7 polarity
        ' stay as they were.
        Dim wRtc As Integer
        Dim byRes As Byte
        wRtc = 0

        '-- Input Parameter Check --
        If (wMid > 63S) Then
            h1px_SvOn = ILLEGAL_PARAM 				'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_rPclPort(hDevID, 0S, wMid, byRes)
        If (wRtc <> 0) Then
            h1px_SvOn = wRtc
            Exit Function
        End If
        byRes = byRes Or &H1S
        wRtc = mct110_wPclPort(hDevID, 0S, wMid, byRes)
        h1px_SvOn = wRtc
    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_SvOff()
    '------------------------------------------------------------------------------
    Public Function h1px_SvOff(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        ' Clears port bit 0 with FEH and leaves the other seven bits as read.
        Dim wRtc As Integer
        Dim byRes As Byte
        wRtc = 0

        '-- Input Parameter Check --
        If (wMid > 63S) Then
            h1px_SvOff = ILLEGAL_PARAM 				'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_rPclPort(hDevID, 0S, wMid, byRes)
        If (wRtc <> 0) Then
            h1px_SvOff = wRtc
            Exit Function
        End If
        byRes = byRes And &HFES
        wRtc = mct110_wPclPort(hDevID, 0S, wMid, byRes)
        h1px_SvOff = wRtc
    End Function

    '--------------------------------------------------------------------------------
    '  Name: h1px_SvResetOn()
    '--------------------------------------------------------------------------------
    Public Function h1px_SvResetOn(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        ' Sets port bit 1. A failed read returns before anything is written.
        Dim byRdt As Byte
        Dim wRtc As Integer

        wRtc = 0

        '-- Parameter Check --
        If (wMid > 63S) Then
            h1px_SvResetOn = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_rPclPort(hDevID, 0S, wMid, byRdt)	'Read port.
        If (wRtc <> 0) Then
            h1px_SvResetOn = wRtc
            Exit Function
        End If
        byRdt = byRdt Or &H2S									'Set bit.
        wRtc = mct110_wPclPort(hDevID, 0S, wMid, byRdt)	'Write port.
        h1px_SvResetOn = wRtc

    End Function

    '--------------------------------------------------------------------------------
    '  Name: h1px_SvResetOff()
    '--------------------------------------------------------------------------------
    Public Function h1px_SvResetOff(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        ' Clears port bit 1 with FDH.
        Dim byRdt As Byte
        Dim wRtc As Integer

        wRtc = 0

        '-- Parameter Check --
        If (wMid > 63S) Then
            h1px_SvResetOff = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_rPclPort(hDevID, 0S, wMid, byRdt)	'Read port.
        If (wRtc <> 0) Then
            h1px_SvResetOff = wRtc
            Exit Function
        End If
        byRdt = byRdt And &HFDS								'Clear bit.
        wRtc = mct110_wPclPort(hDevID, 0S, wMid, byRdt)	'Write port.
        h1px_SvResetOff = wRtc

    End Function

    '--------------------------------------------------------------------------------
    '  Name: h1px_SvTlOn()
    '--------------------------------------------------------------------------------
    Public Function h1px_SvTlOn(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        ' Sets port bit 2.
        Dim byRdt As Byte
        Dim wRtc As Integer

        wRtc = 0

        '-- Parameter Check --
        If (wMid > 63S) Then
            h1px_SvTlOn = ILLEGAL_PARAM 				'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_rPclPort(hDevID, 0S, wMid, byRdt)	'Read port.
        If (wRtc <> 0) Then
            h1px_SvTlOn = wRtc
            Exit Function
        End If
        byRdt = byRdt Or &H4S									'Set bit.
        wRtc = mct110_wPclPort(hDevID, 0S, wMid, byRdt)	'Write port.
        h1px_SvTlOn = wRtc

    End Function

    '--------------------------------------------------------------------------------
    '  Name: h1px_SvTlOff()
    '--------------------------------------------------------------------------------
    Public Function h1px_SvTlOff(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        ' Clears port bit 2 with FBH.
        Dim byRdt As Byte
        Dim wRtc As Integer

        wRtc = 0

        '-- Parameter Check --
        If (wMid > 63S) Then
            h1px_SvTlOff = ILLEGAL_PARAM 			                     'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_rPclPort(hDevID, 0S, wMid, byRdt)	'Read port.
        If (wRtc <> 0) Then
            h1px_SvTlOff = wRtc
            Exit Function
        End If
        byRdt = byRdt And &HFBS														    'Clear bit.
        wRtc = mct110_wPclPort(hDevID, 0S, wMid, byRdt)	'Write port.
        h1px_SvTlOff = wRtc

    End Function

    '--------------------------------------------------------------------------------
    '  Name: h1px_SvGainOn()
    '--------------------------------------------------------------------------------
    Public Function h1px_SvGainOn(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        ' Sets port bit 3.
        Dim byRdt As Byte
        Dim wRtc As Integer

        wRtc = 0

        '-- Parameter Check --
        If (wMid > 63S) Then
            h1px_SvGainOn = ILLEGAL_PARAM 		    		'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_rPclPort(hDevID, 0S, wMid, byRdt)	    'Read port.
        If (wRtc <> 0) Then
            h1px_SvGainOn = wRtc
            Exit Function
        End If
        byRdt = byRdt Or &H8S											        'Set bit.
        wRtc = mct110_wPclPort(hDevID, 0S, wMid, byRdt)	    'Write port.
        h1px_SvGainOn = wRtc

    End Function

    '--------------------------------------------------------------------------------
    '  Name: h1px_SvGainOff()
    '--------------------------------------------------------------------------------
    Public Function h1px_SvGainOff(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        ' Clears port bit 3 with F7H.
        Dim byRdt As Byte
        Dim wRtc As Integer

        wRtc = 0

        '-- Parameter Check --
        If (wMid > 63S) Then
            h1px_SvGainOff = ILLEGAL_PARAM 		    		'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_rPclPort(hDevID, 0S, wMid, byRdt)	    'Read port.
        If (wRtc <> 0) Then
            h1px_SvGainOff = wRtc
            Exit Function
        End If
        byRdt = byRdt And &HF7S										       'Clear bit.
        wRtc = mct110_wPclPort(hDevID, 0S, wMid, byRdt)	    'Write port.
        h1px_SvGainOff = wRtc

    End Function

    '--------------------------------------------------------------------------------
    '  Name: h1px_PMOn()
    '--------------------------------------------------------------------------------
    Public Function h1px_PMOn(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        ' Clears port bit 0, the same port change h1px_SvOff makes.
        Dim byRdt As Byte
        Dim wRtc As Integer

        wRtc = 0

        '-- Input Parameter Check --
        If (wMid > 63S) Then
            h1px_PMOn = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_rPclPort(hDevID, 0S, wMid, byRdt)	'Read port.
        If (wRtc <> 0) Then
            h1px_PMOn = wRtc
            Exit Function
        End If
        byRdt = byRdt And &HFES									'Clear bit.
        wRtc = mct110_wPclPort(hDevID, 0S, wMid, byRdt)	'Write port.
        h1px_PMOn = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_PMOff()
    '------------------------------------------------------------------------------
    Public Function h1px_PMOff(ByVal hDevID As Integer, ByVal wLine As Short, ByVal wMid As Short) As Integer
        ' Sets port bit 0, the same port change h1px_SvOn makes.
        Dim byRdt As Byte
        Dim wRtc As Integer

        wRtc = 0

        '-- Input Parameter Check --
        If (wMid > 63S) Then
            h1px_PMOff = ILLEGAL_PARAM 				'Error: Illegal parameter
            Exit Function
        End If

        wRtc = mct110_rPclPort(hDevID, 0S, wMid, byRdt)	'Read port.
        If (wRtc <> 0) Then
            h1px_PMOff = wRtc
            Exit Function
        End If
        byRdt = byRdt Or &H1S										'Set bit.
        wRtc = mct110_wPclPort(hDevID, 0S, wMid, byRdt)	'Write port.
        h1px_PMOff = wRtc

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_CalAccRate()
    '------------------------------------------------------------------------------
    Public Function h1px_CalAccRate(ByRef dwRur As Integer, ByVal dwTim As Integer, _
                                    ByVal dwRfh As Integer, ByVal dwRfl As Integer, _
                                    ByVal wPro As Short, ByVal dwRus As Integer) As Integer
        ' Computes a UR value from the time dwTim, the FH and FL rates, the profile wPro and the
        ' S-curve width dwRus. dwRur is written only when the function returns 0.
        Dim dwRts As Double

        ' Check input parameter.
        If (dwTim = 0S) Then
            h1px_CalAccRate = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' Checks the same 1..100000 range that h1px_SetFLSpd and h1px_WritFHSpd use.
        If ((dwRfl = 0S) Or (100000 < dwRfl)) Then
            h1px_CalAccRate = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        If ((dwRfh = 0S) Or (100000 < dwRfh)) Then
            h1px_CalAccRate = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' FH must be greater than FL, which keeps every denominator below positive for a
        ' non-negative dwRus.
        If (dwRfh <= dwRfl) Then
            h1px_CalAccRate = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' / is floating-point division, so an odd difference keeps its half. FH - FL = 1801 allows
        ' dwRus up to 900.
        If ((dwRfh - dwRfl) / 2S < dwRus) Then
            h1px_CalAccRate = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        If (wPro > 1S) Then
            h1px_CalAccRate = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        If (wPro = 0S) Then
            ' Example for the linear profile: dwTim 100, FH 2000 and FL 200 give 500000 / 1800 - 1
            ' = 276.78.
            dwRts = 5000 * dwTim / (dwRfh - dwRfl) - 1
        Else
            If (dwRus = 0S) Then
                ' An S-curve with no linear part uses half the factor: 250000 / 1800 - 1 = 137.89
                ' for the same inputs.
                dwRts = 2500 * dwTim / (dwRfh - dwRfl) - 1
            Else
                ' With dwRus 100 the denominator grows by 2 * 100: 500000 / 2000 - 1 = 249.
                dwRts = 5000 * dwTim / (dwRfh - dwRfl + 2S * dwRus) - 1
            End If
        End If

        ' The upper bound is checked on the unrounded value and the lower bound on the rounded
        ' one. So 276.78 passes and becomes 277, 0.4 rounds to 0 and fails, and 65535.4 passes as
        ' 65535.
        If ((65535 < dwRts) Or (CInt(dwRts) < 1S)) Then
            h1px_CalAccRate = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' CInt rounds to the nearest whole number, with halves going to the even neighbour, so the
        ' stored UR is 277 for the linear example.
        dwRur = CInt(dwRts)
        h1px_CalAccRate = 0

    End Function

    '------------------------------------------------------------------------------
    '  Name: h1px_CalDecPoint()
    '------------------------------------------------------------------------------
    Public Function h1px_CalDecPoint(ByRef dwRdp As Integer, _
                                     ByVal dwRfh As Integer, ByVal dwRfl As Integer, _
                                     ByVal dwRmg As Integer, ByVal dwRdr As Integer, _
                                     ByVal wPro As Short, ByVal dwRds As Integer)
        ' Computes a DP value from FH, FL, MG, DR, the profile and the S-curve width dwRds. dwRdp
        ' is written only when the function returns 0.
        Dim dbDec As Double
        Dim dwTem As Double

        If ((dwRfl = 0S) Or (100000 < dwRfl)) Then
            h1px_CalDecPoint = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        If ((dwRfh = 0S) Or (100000 < dwRfh)) Then
            h1px_CalDecPoint = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        If (dwRfh <= dwRfl) Then
            h1px_CalDecPoint = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' Checks the same 1..2047 range that h1px_SetMult uses.
        If ((dwRmg < 1S) Or (2047S < dwRmg)) Then
            h1px_CalDecPoint = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' Accepts 1..65535. Zero is rejected here even though h1px_SetDecRate accepts it.
        If ((dwRdr = 0S) Or (65535 < dwRdr)) Then
            h1px_CalDecPoint = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' Same half-difference rule as in h1px_CalAccRate, applied to dwRds.
        If ((dwRfh - dwRfl) / 2S < dwRds) Then
            h1px_CalDecPoint = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        If (wPro > 1S) Then
            h1px_CalDecPoint = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' Computed in Integer. The largest value, 2048 * 50000 = 102400000, fits.
        dwTem = (dwRmg + 1S) * 50000
        If (wPro = 0S) Then
            ' CDbl is applied before squaring because FH can be 100000, and 100000 * 100000
            ' overflows Integer. Example: FH 2000, FL 200, DR 1387 and MG 199 give 3960000 * 1388
            ' / 10000000 = 549.65.
            dbDec = (CDbl(dwRfh) * dwRfh - CDbl(dwRfl) * dwRfl) * (dwRdr + 1S) / dwTem
        Else
            If (dwRds = 0S) Then
                ' An S-curve with no linear part doubles the linear result: 1099.30 for the same
                ' inputs.
                dbDec = (CDbl(dwRfh) * dwRfh - CDbl(dwRfl) * dwRfl) * (dwRdr + 1S) * 2 / dwTem
            Else
                ' Uses (FH + FL) * (FH - FL + 2 * DS) * (DR + 1) / dwTem. With DS 100: 2200 * 2000
                ' * 1388 / 10000000 = 610.72.
                dbDec = CDbl(dwRfh + dwRfl) * (dwRfh - dwRfl + 2S * dwRds) * (dwRdr + 1) / dwTem
            End If
        End If

        ' CInt throws OverflowException when dbDec is beyond the Integer range, so such inputs
        ' raise an exception instead of returning ILLEGAL_PARAM. In range, CInt rounds to the
        ' nearest whole number.
        If ((16777215 < CInt(dbDec)) Or (CInt(dbDec) = 0)) Then
            ' Accepts 1..16777215 (FFFFFFH) after rounding. The three examples round to 550, 1099
            ' and 611.
            h1px_CalDecPoint = ILLEGAL_PARAM 			'Error: Illegal parameter
            Exit Function
        End If

        ' The stored value is the rounded result that passed the range check.
        dwRdp = CInt(dbDec)
        h1px_CalDecPoint = 0

    End Function

#End Region

End Module
