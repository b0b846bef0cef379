' Stand-in for the window of the logging program Logger32: it answers the registered-message
' protocol that CheckCNTY speaks and lets a tester play Logger32's part by hand.
Public Class Logger32Form
    Inherits Form

    Public ReadOnly Record As New TextBox With {.Name = "Record", .Multiline = True, .Bounds = New Rectangle(8, 8, 420, 60)}
    Public ReadOnly SendButton As New Button With {.Name = "SendButton", .Text = "Send", .Bounds = New Rectangle(8, 74, 60, 24)}
    Public ReadOnly LogButton As New Button With {.Name = "LogButton", .Text = "Log", .Bounds = New Rectangle(74, 74, 60, 24)}
    Public ReadOnly ClearButton As New Button With {.Name = "ClearButton", .Text = "Clear", .Bounds = New Rectangle(140, 74, 60, 24)}
    Public ReadOnly PostText As New TextBox With {.Name = "PostText", .Text = "105 1", .Bounds = New Rectangle(300, 75, 62, 22)}
    Public ReadOnly PostButton As New Button With {.Name = "PostButton", .Text = "Post", .Bounds = New Rectangle(368, 74, 60, 24)}
    Public ReadOnly Messages As New ListBox With {.Name = "Messages", .Bounds = New Rectangle(8, 104, 420, 100)}
    Public ReadOnly sndText As New TextBox With {.Name = "sndText", .Bounds = New Rectangle(8, 210, 420, 22)}

    Private client As IntPtr          ' CheckCNTY's window, from an accepted registration
    Private clientMsg As Integer      ' the registered message it was accepted under
    Private recordTarget As IntPtr    ' where records go, from message 2

    Public Sub New()
        Name = "Logger32"
        Text = "Logger32"
        ClientSize = New Size(436, 240)
        Controls.AddRange(New Control() {Record, SendButton, LogButton, ClearButton, PostText, PostButton, Messages, sndText})
        AddHandler SendButton.Click, Sub() SetRecordText(Record.Text)
        AddHandler ClearButton.Click, Sub() SetRecordText("<EOR>")
        AddHandler LogButton.Click, Sub() PostToClient(111, IntPtr.Zero)
        ' "wParam lParam", e.g. 99 1 or 105 1
        AddHandler PostButton.Click, Sub() PostToClient(CInt(Split(PostText.Text)(0)), New IntPtr(CInt(Split(PostText.Text)(1))))
    End Sub

    Private Sub SetRecordText(text As String)
        Dim target = Control.FromHandle(recordTarget)
        If target IsNot Nothing Then target.Text = text
    End Sub

    Private Sub PostToClient(wParam As Integer, lParam As IntPtr)
        If client <> IntPtr.Zero Then PostMessage(client, New IntPtr(clientMsg), New IntPtr(wParam), lParam)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        Dim name = MessageName(m.Msg)
        If name IsNot Nothing Then
            Dim value As String = m.LParam.ToString()
            Select Case m.WParam.ToInt32()
                Case 1
                    ' Rejects "Logger32 1" up to "Logger32 <LOGGER32_BUSY>" as a busy Logger32 does.
                    value = name
                    Dim accepted = Val(Mid(name, 10)) > Val(Environ("LOGGER32_BUSY"))
                    If accepted Then
                        client = m.LParam
                        clientMsg = m.Msg
                    End If
                    PostMessage(m.LParam, New IntPtr(m.Msg), IntPtr.Zero, New IntPtr(If(accepted, 1, 0)))
                Case 2
                    recordTarget = m.LParam
                Case 3
                    PostToClient(3, sndText.Handle)
                Case 4
                    ' Sent with SendMessage, whose lParam is a string.
                    value = Marshal.PtrToStringAnsi(m.LParam)
            End Select
            Messages.Items.Add(m.WParam.ToString() & " " & value)
        End If
        MyBase.WndProc(m)
    End Sub

End Class
