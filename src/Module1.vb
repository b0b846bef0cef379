Module Module1

    Public Const GWL_WNDPROC As Short = -4 ' for Logger32 (linking)

    Public GhW As IntPtr
    Public L32Msg As IntPtr
    Public L32hWnd As IntPtr
    Public tBuffer As String
    Public Connected As Boolean ' Logger32 linking
    Public isLogger32There As Short ' short indicating Logger32 is there;not there 
    Public rejectRetry As Short
    Public Logger32TextBoxhWnd As IntPtr ' added for green or red circles on f5 screen
    Public RadioInUse As String

    Public Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hwnd As IntPtr, ByVal wmsg As IntPtr, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As IntPtr, ByVal wMsg As IntPtr, ByVal wParam As IntPtr, ByVal lParam As String) As IntPtr
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (<MarshalAs(UnmanagedType.LPStr)> ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    Public Declare Function RegisterWindowMessage Lib "user32" Alias "RegisterWindowMessageA" (ByVal lpString As String) As IntPtr
    Public Declare Function CallWindowProc Lib "user32" Alias "CallWindowProcA" (ByVal lpPrevWndFunc As Integer, ByVal hwnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' isLogger32There must be a positive millisecond count before this runs, because a Timer
    ''' interval below 1 throws.
    ''' </summary>
    Public Sub connectToLogger32()
        Dim classname As String
        Dim windowname As String

        classname = vbNullString
        windowname = "Logger32"
        ' A null class name makes the match depend only on the window title "Logger32".
        L32hWnd = FindWindow(classname, windowname)
        With frmMain
            If L32hWnd = IntPtr.Zero Then
                .Label5.Text = "Logger32 not found"
                .Timer.Interval = isLogger32There
                .Timer.Enabled = True
            Else
                ' Stops the retry timer once the window is found, so connection attempts are not
                ' repeated.
                .Timer.Enabled = False
                tBuffer = "Logger32 1" ' needed to change to Logger32 1 to communicate with CheckCntry
                windowname = "Logger32 1" ' needed to change to Logger32 1 to communicate with CheckCntry
                ' The same string gives the same message number in every process, so it must match
                ' the name Logger32 registers.
                L32Msg = RegisterWindowMessage(windowname)
                ' PostMessage does not wait. GhW must already hold this program's window handle
                ' for Logger32 to reply to it.
                PostMessage(L32hWnd, L32Msg, 1, GhW)
                frmMain.Label2.Text = "Attempting connection with " & tBuffer ' connects to Logger32 per call above...both go to Logger32...Logger32 1 is for CheckCntry
            End If
        End With
    End Sub

    ''' <summary>
    ''' frmCheckLocation calls this after each Dom/Dx choice. No list in this program depends on
    ''' that choice, so it does nothing.
    ''' </summary>
    Public Sub swapList(ByVal listIndex As Integer)
    End Sub

End Module
