Imports System.Drawing
Imports s1d32003

''' <summary>The jobs of 001_s1d32003: MainForm shown as Sub Main shows it, on the stand-in board.</summary>
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own
    ''' MainForm.
    ''' </summary>
    Private ReadOnly form As New MainForm()

    Public Sub New()
        ' Showing the form runs its Load handler, which lists and opens both boards and points
        ' hDev at board 0, so each test starts with the boards already open.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' close_board has to run before the forms are disposed: Dispose runs no Closed handler, so
        ' nothing else here would close the boards opened at load.
        close_board()
        DisposeForms()
    End Sub

    ''' <summary>
    ''' BtnCysta stays disabled until BtnSysta has been clicked, so system start always comes first.
    ''' </summary>
    Private Sub StartCyclic()
        form.BtnSysta.PerformClick()
        form.BtnCysta.PerformClick()
    End Sub

    <Fact>
    Public Sub StartListsOpensBothBoardsAndShowsTheFirst()
        ' The entries follow board order, with board 0 in I/O space and board 1 in memory space,
        ' and each board has its own nonzero handle.
        Assert.Equal({"I/O:D000", "MEM:FEBF0000"}, form.CmbAdr.Items.Cast(Of String)())
        Assert.NotEqual(0, hMnt(0))
        Assert.NotEqual(hMnt(0), hMnt(1))
        Assert.Equal(hMnt(0), hDev)
        Assert.Contains("ベースアドレス： D000h", form.LblInfo.Text)
        Assert.Contains("アドレス空間：   I/O", form.LblInfo.Text)
        Assert.True(form.BtnSysta.Enabled)
        Assert.False(form.BtnCysta.Enabled)
    End Sub

    <Fact>
    Public Sub ChoosingTheOtherBoardShowsItAndSwitchesTheHandle()
        ' Setting SelectedIndex raises the change handler, which redraws the info label for board
        ' 1 and points hDev at hMnt(1).
        form.CmbAdr.SelectedIndex = 1
        Assert.Contains("ベースアドレス： FEBF0000h", form.LblInfo.Text)
        Assert.Contains("使用空間モード： 512byte", form.LblInfo.Text)
        Assert.Equal(hMnt(1), hDev)
    End Sub

    <Fact>
    Public Sub SystemStartListsTheDioModules()
        ' The module list holds IDs 2 and 3, and the first of them, 2, becomes g_mid.
        form.BtnSysta.PerformClick()
        Assert.Equal({"2", "3"}, form.CmbMid.Items.Cast(Of String)())
        Assert.Equal(2S, g_mid)
        Assert.True(form.BtnCysta.Enabled)
    End Sub

    <Fact>
    Public Sub CyclicStartAndStopShowAndHideTheModuleControls()
        ' A cyclic start enables and shows the module controls and locks CmbAdr. A stop reverses
        ' both, and a second start works again.
        StartCyclic()
        Assert.True(form.BtnLOut15.Enabled)
        Assert.True(form.LblLIn15.Visible)
        Assert.False(form.CmbAdr.Enabled)
        form.BtnCystp.PerformClick()
        Assert.False(form.BtnLOut15.Enabled)
        Assert.False(form.LblLIn15.Visible)
        Assert.True(form.CmbAdr.Enabled)
        form.BtnCysta.PerformClick()
        Assert.True(form.BtnLOut15.Enabled)
    End Sub

    <Fact>
    Public Sub OutputButtonTogglesTheOutputAndItsInputFollows()
        StartCyclic()
        ' Each click toggles one output bit of the chosen module. The 300 ms pumps let the timer
        ' redraw the colours before they are read.
        form.BtnLOut5.PerformClick()
        Pump(300)
        Assert.Equal(Color.Lime, form.BtnLOut5.BackColor)
        Assert.Equal(Color.Lime, form.LblLIn5.BackColor)
        ' Module 3 shows bit 5 off, so the lit state belonged to module 2 alone. A second click on
        ' module 2 clears it, and its input goes white.
        form.CmbMid.SelectedIndex = 1
        Pump(300)
        Assert.Equal(SystemColors.Control, form.BtnLOut5.BackColor)
        form.CmbMid.SelectedIndex = 0
        form.BtnLOut5.PerformClick()
        Pump(300)
        Assert.Equal(SystemColors.Control, form.BtnLOut5.BackColor)
        Assert.Equal(Color.White, form.LblLIn5.BackColor)
    End Sub

    <Fact>
    Public Sub OptionOutputsLightTheirInputsOnEitherBoard()
        ' Option outputs work without a cyclic start. After switching to board 1, output 2 shows
        ' off and output 1 lights, so the buttons reflect the selected board.
        form.BtnMOut2.PerformClick()
        Pump(300)
        Assert.Equal(Color.Lime, form.BtnMOut2.BackColor)
        Assert.Equal(Color.Lime, form.LblMIn2.BackColor)
        form.BtnMOut2.PerformClick()
        form.CmbAdr.SelectedIndex = 1
        form.BtnMOut1.PerformClick()
        Pump(300)
        Assert.Equal(SystemColors.Control, form.BtnMOut2.BackColor)
        Assert.Equal(Color.Lime, form.BtnMOut1.BackColor)
        Assert.Equal(Color.Lime, form.LblMIn1.BackColor)
        form.BtnMOut1.PerformClick()
    End Sub

    <Fact>
    Public Sub CloseBoardStopsTheCycleAndClosesEveryBoard()
        StartCyclic()
        ' The handle is read before close_board sets every slot to -1. Closing it a second time
        ' then answers INVALID_HANDLE.
        Dim h As Integer = hMnt(0)
        close_board()
        Assert.All(hMnt.Take(MAX_BRD), Sub(slot) Assert.Equal(-1, slot))
        Assert.Equal(INVALID_HANDLE, mct110_CloseMstBrd(h))
        Dim w As Short
        ' Reopening board 0 shows bit &H1000 of its central status clear, so the cycle had stopped
        ' before the board was closed.
        Assert.Equal(0, mct110_OpenMstBrd(h, gHmct110Info(0)))
        mct110_rCenMsts(h, 0, w)
        mct110_CloseMstBrd(h)
        Assert.Equal(0, w And &H1000S)
    End Sub

    <Fact>
    Public Sub ClosingTheWindowEndsTheProgram()
        ' Runs the program in its own process, closes the window titled HMG-DIO, and expects exit
        ' code 0.
        Assert.Equal(0, CloseProgramWindow(GetType(MainForm).Assembly.Location, "HMG-DIO"))
    End Sub
End Class

''' <summary>The cycle, DIO and option port helpers that MainForm's jobs rest on.</summary>
Public Class BoardHelperTests
    Implements IDisposable

    ''' <summary>
    ''' These are raw handles, opened straight through the driver calls with no form involved.
    ''' </summary>
    Private h0, h1 As Integer

    Public Sub New()
        ' count starts at MAX_BRD before GetMstBrdCount fills it. Both boards are opened, but only
        ' h0 is initialised.
        Dim count As Integer = MAX_BRD
        mct110_GetMstBrdCount(count)
        mct110_GetMstBrdInfo(count, gHmct110Info(0))
        mct110_OpenMstBrd(h0, gHmct110Info(0))
        mct110_OpenMstBrd(h1, gHmct110Info(1))
        m_init(h0)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mct110_CloseMstBrd(h0)
        mct110_CloseMstBrd(h1)
    End Sub

    <Fact>
    Public Sub CyclicStartNeedsTheSystemStarted()
        Dim w As Short
        ' Before m_strt_sys, a cyclic start fails with CYC_COM_ERROR and bit &H8 stays clear.
        ' After it, start and stop both return 0, bit &H1000 is clear, and a second stop still
        ' returns 0.
        Assert.Equal(CYC_COM_ERROR, m_strt_cyc(h0))
        mct110_rCenMsts(h0, 0, w)
        Assert.Equal(0, w And &H8S)
        Assert.Equal(0, m_strt_sys(h0))
        Assert.Equal(0, m_strt_cyc(h0))
        Assert.Equal(0, m_stop_cyc(h0))
        mct110_rCenMsts(h0, 0, w)
        Assert.Equal(0, w And &H1000S)
        Assert.Equal(0, m_stop_cyc(h0))
    End Sub

    <Fact>
    Public Sub CycleHelpersPassOnTheDriversError()
        ' Handle 0 was never opened, so each helper passes on the driver's INVALID_HANDLE.
        Assert.Equal(INVALID_HANDLE, m_init(0))
        Assert.Equal(INVALID_HANDLE, m_strt_sys(0))
        Assert.Equal(INVALID_HANDLE, m_strt_cyc(0))
        Assert.Equal(INVALID_HANDLE, m_stop_cyc(0))
    End Sub

    <Fact>
    Public Sub DioOutputTogglesTheGivenBits()
        Dim inp, out As Short
        ' The output is toggled, not set: &H5 Xor &H8001 gives &H8004, and the input reads back
        ' the same value. Module 0 answers ILLEGAL_PARAM.
        Assert.Equal(0, d_init(h0, 0, 2, &H5S))
        Assert.Equal(0, d_outp(h0, 0, 2, &H8001S))
        Assert.Equal(0, d_rprt(h0, 0, 2, inp, out))
        Assert.Equal(&H8004S, out)
        Assert.Equal(&H8004S, inp)
        d_init(h0, 0, 2, 0)
        Assert.Equal(ILLEGAL_PARAM, d_rprt(h0, 0, 0, inp, out))
    End Sub

    <Fact>
    Public Sub OptionInputKeepsTheLowByteInEitherAccessMode()
        Dim w As Short
        ' Each board is written at its own port offset, &H12 or &H202. Reading &HFFF back as &HFF
        ' shows that only the low byte is kept.
        mct110_wOptPortW(h0, &H12S, &HFFFS)
        mct110_wOptPortW(h1, &H202S, &HFFS)
        Assert.Equal(0, o_rinp(h0, gHmct110Info(0), w))
        Assert.Equal(&HFFS, w)
        Assert.Equal(0, o_rinp(h1, gHmct110Info(1), w))
        Assert.Equal(&HFFS, w)
        mct110_wOptPortW(h0, &H12S, &HF5S)
        o_wout(h0, gHmct110Info(0), 1S)
        o_rout(h0, gHmct110Info(0), w)
        Assert.Equal(&H4S, w)
        o_wout(h1, gHmct110Info(1), 1S)
        o_rout(h1, gHmct110Info(1), w)
        Assert.Equal(&HFES, w)
        ' Both ports are zeroed again at the end.
        mct110_wOptPortW(h0, &H12S, 0)
        mct110_wOptPortW(h1, &H202S, 0)
    End Sub
End Class
