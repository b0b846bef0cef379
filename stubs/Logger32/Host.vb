' Stand-in for Windows' window messages between CheckCNTY and Logger32. stubs/user32 calls
' Start once and then these four functions, which work on the forms of this one process.
Public Module Host

    Public Delegate Function Call4(a As IntPtr, b As IntPtr, c As IntPtr, d As IntPtr) As IntPtr

    ' Kept referenced so that the function pointers handed to user32 stay valid.
    Private ReadOnly calls As Call4() = {AddressOf FindWindow, AddressOf RegisterWindowMessage, AddressOf PostMessage, AddressOf SendMessage}
    Private ReadOnly names As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)

    Public Sub Start(table As IntPtr)
        For i = 0 To 3
            Marshal.WriteIntPtr(table, i * IntPtr.Size, Marshal.GetFunctionPointerForDelegate(calls(i)))
        Next
        Dim window As New Logger32Form()
        Dim delay = Val(Environ("LOGGER32_DELAY"))
        If delay <= 0 Then
            window.Show()
        Else
            Dim opener As New Timer With {.Interval = CInt(delay * 1000), .Enabled = True}
            AddHandler opener.Tick, Sub()
                                        opener.Dispose()
                                        window.Show()
                                    End Sub
        End If
    End Sub

    Public Function FindWindow(className As IntPtr, title As IntPtr, unused1 As IntPtr, unused2 As IntPtr) As IntPtr
        For Each form As Form In Application.OpenForms
            If form.Text = Marshal.PtrToStringAnsi(title) Then Return form.Handle
        Next
        Return IntPtr.Zero
    End Function

    Public Function RegisterWindowMessage(name As IntPtr, unused1 As IntPtr, unused2 As IntPtr, unused3 As IntPtr) As IntPtr
        Dim text = Marshal.PtrToStringAnsi(name)
        If Not names.ContainsKey(text) Then names(text) = &HC000 + names.Count
        Return New IntPtr(names(text))
    End Function

    ''' <summary>The name registered for a message number, or Nothing.</summary>
    Public Function MessageName(msg As Integer) As String
        For Each pair In names
            If pair.Value = msg Then Return pair.Key
        Next
        Return Nothing
    End Function

    ''' <summary>Delivers the message to the control's WndProc later, as Windows queues it.</summary>
    Public Function PostMessage(hWnd As IntPtr, msg As IntPtr, wParam As IntPtr, lParam As IntPtr) As IntPtr
        Dim target = Control.FromHandle(hWnd)
        If target Is Nothing Then Return IntPtr.Zero
        target.BeginInvoke(Sub() Deliver(target, hWnd, msg, wParam, lParam))
        Return New IntPtr(1)
    End Function

    ''' <summary>Delivers at once; lParam is a string, and 12 (WM_SETTEXT) sets the control's text.</summary>
    Public Function SendMessage(hWnd As IntPtr, msg As IntPtr, wParam As IntPtr, lParam As IntPtr) As IntPtr
        Dim target = Control.FromHandle(hWnd)
        If target Is Nothing Then Return IntPtr.Zero
        If msg.ToInt32() = 12 Then
            target.Text = Marshal.PtrToStringAnsi(lParam)
        Else
            Deliver(target, hWnd, msg, wParam, lParam)
        End If
        Return New IntPtr(1)
    End Function

    Private Sub Deliver(target As Control, hWnd As IntPtr, msg As IntPtr, wParam As IntPtr, lParam As IntPtr)
        Dim m = Message.Create(hWnd, msg.ToInt32(), wParam, lParam)
        target.WindowTarget.OnMessage(m)
    End Sub

End Module
