Imports System.Drawing
Imports s1p10003

''' <summary>The jobs of 002_s1p10003: the menu shown as Sub Main shows it, and the screens it opens.</summary>
Public Class MotionScreenTests
    Implements IDisposable

    ''' <summary>The stand-in's own call: stops a moving axis by a fault with the given error cause.</summary>
    Private Declare Function sim_StopByError Lib "hmct110.dll" (ByVal hDev As Integer, ByVal wLine As Short, ByVal wMid As Short, ByVal cause As Integer) As Integer

    ''' <summary>
    ''' Each test begins at the menu, and every screen is opened from it.
    ''' </summary>
    Public Sub New()
        Dim menu As New s0_menu()
        menu.Show()
    End Sub

    ''' <summary>
    ''' EndDev closes any board a screen left open. Disposal skips the Closed handlers that would
    ''' otherwise close it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        EndDev()
        DisposeForms()
    End Sub

    ''' <summary>Picks a choice on the menu now shown and returns the screen it opened.</summary>
    Private Function Open(Of T As Form)(ByVal choice As Func(Of s0_menu, RadioButton)) As T
        ' Newest returns the last open form of a type, so the click goes to the menu now shown and
        ' the screen returned is the one just opened. The 200 ms pump lets its Load handler and
        ' timers run.
        choice(Newest(Of s0_menu)()).PerformClick()
        Open = Newest(Of T)()
        Pump(200)
    End Function

    <Fact>
    Public Sub EachChoiceOpensItsScreenAndClosingItShowsTheMenu()
        ' Titles and types pair by index with OprMode1 to OprMode5.
        Dim titles() As String = {"ﾃﾞﾊﾞｲｽｵｰﾌﾟﾝ/ｸﾛｰｽﾞｻﾝﾌﾟﾙ", "原点復帰ｻﾝﾌﾟﾙ", "連続送り動作ｻﾝﾌﾟﾙ", "位置決め動作ｻﾝﾌﾟﾙ", "複数軸動作ｻﾝﾌﾟﾙ"}
        Dim screens() As Type = {GetType(s1_dev), GetType(s2_org), GetType(s3_cnt), GetType(s4_pos), GetType(s5_mlt)}
        For i As Integer = 1 To 5
            Dim menu As s0_menu = Newest(Of s0_menu)()
            DirectCast(menu.Frame1.Controls("OprMode" & i), RadioButton).PerformClick()
            Dim screen As Form = Application.OpenForms.Cast(Of Form)().Last()
            Assert.IsType(screens(i - 1), screen)
            Assert.EndsWith(titles(i - 1), screen.Text)
            Assert.False(menu.Visible)
            ' Closing a screen shows a new menu rather than the old one, as the Closed handler in
            ' s1_dev does, so each pass looks the menu up again.
            screen.Close()
            Assert.NotSame(menu, Newest(Of s0_menu)())
            Assert.True(Newest(Of s0_menu)().Visible)
        Next
    End Sub

    <Fact>
    Public Sub ClosingTheMenuEndsTheProgram()
        ' Closing the menu window must end the program with exit code 0.
        Assert.Equal(0, CloseProgramWindow(GetType(s0_menu).Assembly.Location, "motion module sample"))
    End Sub

    <Fact>
    Public Sub DeviceScreenListsOpensAndClosesTheChosenBoard()
        ' Picking index 1 makes the open use board 1. The handle label is always eight hex digits
        ' because of the zero padding, for example 1A3 becomes 000001A3h.
        Dim dev As s1_dev = Open(Of s1_dev)(Function(m) m.OprMode1)
        dev.BtnDevInf.PerformClick()
        Assert.Equal({"I/O:D000", "MEM:FEBF0000"}, dev.CmbAdr.Items.Cast(Of String)())
        dev.CmbAdr.SelectedIndex = 1
        dev.BtnDevOpn.PerformClick()
        Assert.Matches("^デバイスハンドル：[0-9A-F]{8}h$", dev.LblHndl.Text)
        Assert.Contains("ベースアドレス：  FEBF0000h", dev.LblDev.Text)
        dev.BtnDevCls.PerformClick()
        Assert.Equal("", dev.LblHndl.Text)
        Assert.Equal("", dev.LblDev.Text)
        Assert.True(dev.BtnDevInf.Enabled)
        ' After this reopen, closing the form runs the Closed handler, which closes hDev. A second
        ' close then answers INVALID_HANDLE.
        dev.BtnDevOpn.PerformClick()
        Dim h As Integer = hDev
        dev.Close()
        Assert.Equal(INVALID_HANDLE, mct110_CloseMstBrd(h))
    End Sub

    <Fact>
    Public Sub MotionScreensOpenBoardZeroOnTheWayInAndCloseItOnTheWayOut()
        ' A motion screen opens board 0 while it loads, with bit &H1000 set. Closing it sets hDev
        ' to -1 and makes the handle invalid.
        Dim pos As s4_pos = Open(Of s4_pos)(Function(m) m.OprMode4)
        Dim h As Integer = hDev
        Dim w As Short
        Assert.Equal(0, mct110_rCenMsts(h, 0, w))
        Assert.Equal(&H1000S, w And &H1000S)
        pos.Close()
        Assert.Equal(-1, hDev)
        Assert.Equal(INVALID_HANDLE, mct110_rCenMsts(h, 0, w))
    End Sub

    <Fact>
    Public Sub OriginReturnBringsTheAxisBackToItsOrigin()
        ' A constant-speed positioning move, quick-stopped on its way, leaves the axis off its origin.
        Dim pos As s4_pos = Open(Of s4_pos)(Function(m) m.OprMode4)
        ' A distance of 100000 at speed 99999 keeps the move running long enough for the quick
        ' stop to catch it partway.
        pos.TxtRMV.Text = "100000"
        pos.TxtRFH.Text = "99999"
        pos.BtnCPos.PerformClick()
        Pump(200)
        pos.BtnQstp.PerformClick()
        ' The button comes back on when the move ends. PumpUntil gives up after ten seconds and
        ' returns False.
        Assert.True(PumpUntil(Function() pos.BtnCPos.Enabled))
        pos.Close()

        Dim org As s2_org = Open(Of s2_org)(Function(m) m.OprMode2)
        ' At speed 100, the return is still running after 300 ms and the counter has already
        ' dropped below zero. After the stop, the origin sensor label stays white.
        org.TxtRFH.Text = "100"
        org.BtnOrg0.PerformClick()
        Pump(300)
        Assert.False(org.BtnOrg1.Enabled)
        Assert.True(CInt(org.LblCtr.Text) < 0)
        org.BtnStp.PerformClick()
        Assert.True(PumpUntil(Function() org.BtnOrg0.Enabled))
        Pump(200)
        Assert.Equal(Color.White, org.LblOls.BackColor)

        org.TxtRFH.Text = "99999"
        ' Each button runs a full return at speed 99999. The low four bits of RRENV3 then hold the
        ' mode it set: 1, 2 and 6 for BtnOrg0, BtnOrg1 and BtnOrg2.
        For Each run In {Tuple.Create(org.BtnOrg0, 1), Tuple.Create(org.BtnOrg1, 2), Tuple.Create(org.BtnOrg2, 6)}
            Dim env3 As Integer
            run.Item1.PerformClick()
            Assert.True(PumpUntil(Function() run.Item1.Enabled))
            Pump(200)
            Assert.Equal("正常終了.", org.LblStatus.Text)
            Assert.Equal("0", org.LblCtr.Text)
            Assert.Equal(Color.Lime, org.LblOls.BackColor)
            mct110_rPclReg(hDev, 0, 0, RRENV3, env3)
            Assert.Equal(run.Item2, env3 And &HF)
        Next

        ' OptSvon toggles the servo: the first click lights its label and the second clears it.
        org.OptSvon.PerformClick()
        Pump(200)
        Assert.Equal(Color.Lime, org.LblSvon.BackColor)
        org.OptSvon.PerformClick()
        Pump(200)
        Assert.Equal(Color.White, org.LblSvon.BackColor)
        ' Each logic box labels its state, A when checked and B when unchecked.
        For Each box As CheckBox In {org.ChkEls, org.ChkOls, org.ChkAlm, org.ChkEz}
            box.CheckState = CheckState.Checked
            Assert.Equal("A", box.Text)
            box.CheckState = CheckState.Unchecked
            Assert.Equal("B", box.Text)
        Next
    End Sub

    <Fact>
    Public Sub ContinuousFeedRunsUntilStopped()
        Dim cnt As s3_cnt = Open(Of s3_cnt)(Function(m) m.OprMode3)
        ' Each tuple holds a start button, the expected direction and a stop button. For example,
        ' a counter that moves from 50 to 1250 gives Sign(1200) = 1.
        For Each run In {Tuple.Create(cnt.BtnPAcc, 1, cnt.BtnDstp), Tuple.Create(cnt.BtnMAcc, -1, cnt.BtnQstp),
                         Tuple.Create(cnt.BtnPCst, 1, cnt.BtnQstp), Tuple.Create(cnt.BtnMCst, -1, cnt.BtnDstp)}
            Dim before As Integer = CInt(cnt.LblCtr.Text)
            run.Item1.PerformClick()
            Pump(300)
            Assert.False(cnt.BtnPAcc.Enabled)
            Assert.Equal("4000", cnt.LblSpd.Text)
            Assert.Equal(run.Item2, Math.Sign(CInt(cnt.LblCtr.Text) - before))
            run.Item3.PerformClick()
            ' A run has ended only when both start buttons are enabled again.
            Assert.True(PumpUntil(Function() cnt.BtnPAcc.Enabled AndAlso cnt.BtnMCst.Enabled))
            Assert.Equal("正常終了.", cnt.LblStatus.Text)
            Pump(200)
        Next
    End Sub

    <Fact>
    Public Sub PositioningMovesExactlyTheEnteredDistance()
        ' TxtRMV is a distance from the current counter: 300 and then -100 finish at start+300 and
        ' start+200.
        Dim pos As s4_pos = Open(Of s4_pos)(Function(m) m.OprMode4)
        Dim start As Integer = CInt(pos.LblCtr.Text)
        pos.TxtRMV.Text = "300"
        pos.BtnAPos.PerformClick()
        Assert.False(pos.BtnCPos.Enabled)
        Assert.True(PumpUntil(Function() pos.BtnAPos.Enabled))
        Pump(200)
        Assert.Equal("正常終了.", pos.LblStatus.Text)
        Assert.Equal(CStr(start + 300), pos.LblCtr.Text)
        pos.TxtRMV.Text = "-100"
        pos.TxtRFH.Text = "8000"
        pos.BtnCPos.PerformClick()
        Assert.True(PumpUntil(Function() pos.BtnCPos.Enabled))
        Pump(200)
        Assert.Equal(CStr(start + 200), pos.LblCtr.Text)

        ' The first long move ends with a deceleration stop. The second is stopped through
        ' sim_StopByError with cause 4096, and the status label then shows that cause's message.
        pos.TxtRMV.Text = "100000"
        pos.BtnAPos.PerformClick()
        Pump(200)
        pos.BtnDstp.PerformClick()
        Assert.True(PumpUntil(Function() pos.BtnAPos.Enabled))
        pos.BtnAPos.PerformClick()
        Pump(200)
        sim_StopByError(hDev, 0, 0, 4096)
        Assert.True(PumpUntil(Function() pos.BtnAPos.Enabled AndAlso pos.BtnCPos.Enabled))
        Assert.Equal("位置のｵｰﾊﾞﾗｲﾄﾞ失敗.", pos.LblStatus.Text)
        ' BtnClr sets the counter to 0. The second OptSvon click turns the servo off again.
        pos.BtnClr.PerformClick()
        Pump(200)
        Assert.Equal("0", pos.LblCtr.Text)
        pos.OptSvon.PerformClick()
        Pump(200)
        Assert.Equal(Color.Lime, pos.LblSvon.BackColor)
        pos.OptSvon.PerformClick()
    End Sub

    <Fact>
    Public Sub GroupStartMovesBothAxesTheirOwnDistances()
        ' One start moves each axis by its own distance and speed: axis 0 by 300 and axis 1 by
        ' -200 at 8000.
        Dim mlt As s5_mlt = Open(Of s5_mlt)(Function(m) m.OprMode5)
        Dim start0 As Integer = CInt(mlt.LblCtr0.Text)
        Dim start1 As Integer = CInt(mlt.LblCtr1.Text)
        mlt.TxtRMV0.Text = "300"
        mlt.TxtRMV1.Text = "-200"
        mlt.TxtRFH1.Text = "8000"
        mlt.BtnStart.PerformClick()
        Assert.False(mlt.BtnStart.Enabled)
        Assert.True(PumpUntil(Function() mlt.BtnStart.Enabled))
        Pump(200)
        Assert.Equal("正常終了.", mlt.LblStatus0.Text)
        Assert.Equal("正常終了.", mlt.LblStatus1.Text)
        Assert.Equal(CStr(start0 + 300), mlt.LblCtr0.Text)
        Assert.Equal(CStr(start1 - 200), mlt.LblCtr1.Text)

        ' Long moves show each axis at its own speed. BtnStop brings both to 0.
        mlt.TxtRMV0.Text = "100000"
        mlt.TxtRMV1.Text = "100000"
        mlt.BtnStart.PerformClick()
        Pump(300)
        Assert.Equal("4000", mlt.LblSpd0.Text)
        Assert.Equal("8000", mlt.LblSpd1.Text)
        mlt.BtnStop.PerformClick()
        Assert.True(PumpUntil(Function() mlt.BtnStart.Enabled))
        Pump(200)
        Assert.Equal("0", mlt.LblSpd0.Text)
        Assert.Equal("0", mlt.LblSpd1.Text)

        ' The servo button and clear button each act on their own axis only.
        mlt.OptSvon0.PerformClick()
        mlt.BtnClr1.PerformClick()
        Pump(200)
        Assert.Equal(Color.Lime, mlt.LblSvon0.BackColor)
        Assert.Equal(Color.White, mlt.LblSvon1.BackColor)
        Assert.Equal("0", mlt.LblCtr1.Text)
        Assert.NotEqual("0", mlt.LblCtr0.Text)
    End Sub
End Class

''' <summary>The rules in H1PXL1A.vb that the motion screens rest on, on board 0.</summary>
Public Class MotionLibraryTests
    Implements IDisposable

    Private h As Integer
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds MAX_BRD + 1 entries.
    ''' </summary>
    Private ReadOnly info(MAX_BRD) As HMCT110INFO

    Public Sub New()
        Dim count As Integer
        h1px_GetDevInfo(count, info(0))
        ' If opening board 0 fails, the constructor fails and so does every test.
        Assert.Equal(0, h1px_DevOpen(h, info(0)))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        h1px_DevClose(h)
    End Sub

    <Fact>
    Public Sub ParameterChecksAnswer256()
        Dim value As Integer
        ' Each rejected parameter answers 256. A failed ReadCtr also sets the value to -1, and
        ' module ID 2 is refused while 0 is accepted.
        Assert.Equal(256, h1px_WritFHSpd(h, 0, 0, 0))
        Assert.Equal(256, h1px_WritFHSpd(h, 0, 0, 100001))
        Assert.Equal(256, h1px_SetOrgMode(h, 0, 0, 13))
        Assert.Equal(256, h1px_SetEls(h, 0, 64, 0, 0))
        Assert.Equal(256, h1px_WritCtr(h, 0, 0, 32768, 3))
        Assert.Equal(256, h1px_MvAccStart(h, 0, 0, 134217728))
        Assert.Equal(256, h1px_CalAccRate(value, 26, 100000, 1, 0, 0))
        Assert.Equal(256, h1px_ReadCtr(h, 0, 0, 0, value))
        Assert.Equal(-1, value)
        Assert.Equal(256, h1px_InitMotionModule(h, 0, 2))
        Assert.Equal(0, h1px_InitMotionModule(h, 0, 0))
    End Sub

    <Fact>
    Public Sub OperationModeFollowsTheTableAndMode66WritesItsOwnBits()
        Dim md As Integer
        ' Modes 0, 8, 24 and 65 are accepted, and 3, 127 and 128 answer 256.
        For Each mode As Short In {0S, 8S, 24S, 65S}
            Assert.Equal(0, h1px_WritOpeMode(h, 0, 0, mode))
        Next
        For Each mode As Short In {3S, 127S, 128S}
            Assert.Equal(256, h1px_WritOpeMode(h, 0, 0, mode))
        Next
        ' Mode 8 appears in RRMD as &H6008, but mode 66 writes &H6041, so its low byte is &H41,
        ' not &H42.
        h1px_WritSta(h, 0, 0, 1, 0)
        Assert.Equal(0, h1px_WritOpeMode(h, 0, 0, 66))
        mct110_rPclReg(h, 0, 0, RRMD, md)
        Assert.Equal(&H6041, md)
        h1px_WritOpeMode(h, 0, 0, 8)
        mct110_rPclReg(h, 0, 0, RRMD, md)
        Assert.Equal(&H6008, md)
    End Sub

    <Fact>
    Public Sub SetGroupWritesTheInvertedGroupIntoPortBits4To6AndKeepsTheServo()
        ' The group is inverted into bits 4 to 6: 7 Xor 1 = 6 gives &H60, and with the other bits
        ' kept at &H81 the port reads &HE1. Group 0 gives &H70 + &H81 = &HF1, and group 9 is
        ' refused.
        Dim port As Byte
        h1px_SvOn(h, 0, 0)
        Assert.Equal(0, h1px_SetGroup(h, 0, 0, 1))
        mct110_rPclPort(h, 0, 0, port)
        Assert.Equal(&HE1, port)
        Assert.Equal(0, h1px_SetGroup(h, 0, 0, 0))
        mct110_rPclPort(h, 0, 0, port)
        Assert.Equal(&HF1, port)
        Assert.Equal(256, h1px_SetGroup(h, 0, 0, 9))
    End Sub

    <Fact>
    Public Sub ErrorMessageNamesOnlyTheCommunicationErrorNumberGiven()
        ' MessageShownBy closes the box and returns its text, two lines each led by vbCrLf.
        Assert.Equal(vbCrLf & "無効なﾊﾝﾄﾞﾙ." & vbCrLf & "ﾛｰｶﾙ無応答.", MessageShownBy(Sub() MntErrMsg(NO_RESPONCE Or 8)))
    End Sub

    <Fact>
    Public Sub DevOpenAnswersTheDriversFailureAndLeavesTheOpenBoardAlone()
        Dim other As Integer
        Dim w As Short
        ' A second open of board 0 answers ALREADY_OPENED and leaves the first handle working.
        ' Board number 7 answers NOT_FOUND.
        Assert.Equal(ALREADY_OPENED, h1px_DevOpen(other, info(0)))
        Assert.Equal(0, mct110_rCenMsts(h, 0, w))
        Dim missing As HMCT110INFO = info(0)
        missing.dwNumber = 7
        Assert.Equal(NOT_FOUND, h1px_DevOpen(other, missing))
    End Sub
End Class
