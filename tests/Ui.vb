Imports System.Diagnostics
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the forms as a user would: pumps the message loop so that their timers tick, and closes
''' a program started as the README starts it through its window, as a window manager's close box
''' does (a WM_DELETE_WINDOW message through the X server).
''' </summary>
Friend Module Ui

    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal name As IntPtr) As IntPtr
    Private Declare Function XCloseDisplay Lib "libX11.so.6" (ByVal display As IntPtr) As Integer
    Private Declare Function XDefaultRootWindow Lib "libX11.so.6" (ByVal display As IntPtr) As IntPtr
    Private Declare Function XQueryTree Lib "libX11.so.6" (ByVal display As IntPtr, ByVal w As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer
    Private Declare Function XFetchName Lib "libX11.so.6" (ByVal display As IntPtr, ByVal w As IntPtr, ByRef name As IntPtr) As Integer
    Private Declare Function XInternAtom Lib "libX11.so.6" (ByVal display As IntPtr, ByVal name As String, ByVal onlyIfExists As Boolean) As IntPtr
    Private Declare Function XSendEvent Lib "libX11.so.6" (ByVal display As IntPtr, ByVal w As IntPtr, ByVal propagate As Boolean, ByVal mask As IntPtr, ByVal xevent() As IntPtr) As Integer
    Private Declare Function XFlush Lib "libX11.so.6" (ByVal display As IntPtr) As Integer
    Private Declare Function XFree Lib "libX11.so.6" (ByVal data As IntPtr) As Integer

    Sub Pump(ByVal ms As Integer)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do While watch.ElapsedMilliseconds < ms
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>Pumps until the condition holds, for at most ten seconds.</summary>
    Function PumpUntil(ByVal condition As Func(Of Boolean)) As Boolean
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until condition()
            If watch.ElapsedMilliseconds > 10000 Then Return False
            Pump(20)
        Loop
        Return True
    End Function

    ''' <summary>Runs the action, closes the message box it shows and returns that box's text.</summary>
    Function MessageShownBy(ByVal action As Action) As String
        Dim text As String = Nothing
        Using timer As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                       If box Is Nothing Then Return
                                       timer.Stop()
                                       text = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                                       box.Close()
                                   End Sub
            timer.Start()
            action()
        End Using
        Return text
    End Function

    Function Newest(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>Disposes every form a test left; Dispose, unlike Close, runs no Closed handler.</summary>
    Sub DisposeForms()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Starts the program under Mono, waits for its window titled with the given text, closes that
    ''' window and returns the program's exit code, or Nothing when it has not ended.
    ''' </summary>
    Function CloseProgramWindow(ByVal program As String, ByVal title As String) As Integer?
        Dim display As IntPtr = XOpenDisplay(IntPtr.Zero)
        Dim before As List(Of IntPtr) = TopWindows(display)
        Dim info As New ProcessStartInfo("mono", """" & program & """") With {.UseShellExecute = False}
        Using p As Process = Process.Start(info)
            Dim window As IntPtr = IntPtr.Zero
            Dim shown As Boolean = PumpUntil(Function()
                                                 window = TopWindows(display).Except(before).FirstOrDefault(Function(w) WindowName(display, w).Contains(title))
                                                 Return window <> IntPtr.Zero
                                             End Function)
            Dim protocols As IntPtr = XInternAtom(display, "WM_PROTOCOLS", False)
            Dim xevent(23) As IntPtr
            xevent(0) = New IntPtr(33)                                  ' ClientMessage
            xevent(4) = window
            xevent(5) = protocols
            xevent(6) = New IntPtr(32)                                  ' format
            xevent(7) = XInternAtom(display, "WM_DELETE_WINDOW", False)
            XSendEvent(display, window, False, IntPtr.Zero, xevent)
            XFlush(display)
            XCloseDisplay(display)
            If Not shown OrElse Not p.WaitForExit(20000) Then
                p.Kill()
                Return Nothing
            End If
            Return p.ExitCode
        End Using
    End Function

    Private Function TopWindows(ByVal display As IntPtr) As List(Of IntPtr)
        Dim root, parent, children As IntPtr
        Dim count As Integer
        Dim list As New List(Of IntPtr)
        XQueryTree(display, XDefaultRootWindow(display), root, parent, children, count)
        For i As Integer = 0 To count - 1
            list.Add(Runtime.InteropServices.Marshal.ReadIntPtr(children, i * IntPtr.Size))
        Next
        If children <> IntPtr.Zero Then XFree(children)
        Return list
    End Function

    Private Function WindowName(ByVal display As IntPtr, ByVal w As IntPtr) As String
        Dim name As IntPtr
        If XFetchName(display, w, name) = 0 OrElse name = IntPtr.Zero Then Return ""
        WindowName = Runtime.InteropServices.Marshal.PtrToStringAnsi(name)
        XFree(name)
    End Function
End Module
