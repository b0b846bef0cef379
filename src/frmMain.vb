Imports System.IO

Public Class frmMain
    Dim fileName As String
    Dim fileNameAlert As String
    Dim strLine As String
    Dim posCall As Integer
    Dim lenCall As Integer
    Dim strCall As String
    Dim posState As Integer
    Dim strState As String
    Dim posCNTY As Integer
    Dim lenCNTY As Integer
    Dim strCNTY As String
    Dim strCNTY2 As String
    Dim tempCNTYcfmed As String
    Dim tempCNTYnotcfmed As String
    Dim tempCNTYworked As String
    Dim posCredit As Integer
    Dim totalCfmed As Integer
    Dim totalNotCfmed As Integer
    Dim totalWorked As Integer
    Dim posDXCC As Integer
    Dim lenDXCC As Integer
    Dim strDXCC As String
    Dim posQSL As Integer
    Dim posEQSL As Integer
    Dim fileTitle As String
    Dim strCNTYfromL32 As String
    Dim strADIF As String
    Dim flagNew As Boolean
    Dim eQSLPath As String
    Dim eQSLFile As String
    Dim flagUser As Boolean
    Dim strSplitArray As String()
    Dim tempString As String
    Dim mousePoint As Point

    Protected Overrides Sub WndProc(ByRef m As Message)

        If m.Msg = L32Msg Then

            'Logger32 messages
            Select Case m.WParam

                ' On rejection, Timer is re-armed at rejectRetry (200 ms), and Timer_Tick then
                ' tries the next registered message name.
                Case 0  'Logger32 is replying to my request to transfer messages.  LParam indicates if it accepts or rejects
                    Label2.Text = Label2.Text & vbNewLine & "Logger32 replied with " & CInt(m.LParam)
                    If m.LParam = 0 Then     'Reject
                        Connected = False
                        Timer.Interval = rejectRetry      'retry in 0.2 seconds try to connect
                        Timer.Enabled = True
                    Else
                        Connected = True
                        Label5.BackColor = Color.LightGreen
                        Label2.Text = "Connected to Logger32 using RegisteredWindowsMessage: " & tBuffer
                        ' Message 2 tells Logger32 where to write its text, and the RichTextBox1
                        ' TextChanged handler parses what arrives.
                        PostMessage(L32hWnd, L32Msg, 2, RichTextBox1.Handle)     ' Inform L32 to correct hWnd for messages (richtextbox1)
                        PostMessage(L32hWnd, L32Msg, 3, 1)       'get the hWnd to Logger32sndText using message 3
                    End If

                Case 1  'Logger32 is cancelling its connection to CheckCNTY.  LParam = 0. 

                    Exit Select

                Case 3
                    'Postmessage message 3 calculates the hWnd for the logger32sndText and passes it as Lparam
                    'Use SendMessage message 12 for sending text to this hWnd

                    Logger32TextBoxhWnd = m.LParam
                    Exit Select

                Case 99    'L32 sends this message to MultiMacrokeyStation when transitioning (1 or 2) RadioInUse to (0) or (1 or 2)
                    'Wparam=99; Lparam=0 (L32 no radio), 1 (L32 sole radio) or 2 (L32 multiradio) 

                    RadioInUse = "Using Radio " & CInt(m.LParam)
                    Exit Select

                Case 100    'L32 commands all recipients to STOP operations and do nothing until 101 received
                    'Wparam=100; Lparam=0

                    Exit Select

                Case 101    'Lparam = 0 QSK; 1 ALL RECIPIENTS; 2 PAUSEMACROS; 3 TRANSMITPAUSE Command suspends normal operations and initiates disaster recovery for a crashed Winkey

                    Exit Select

                Case 105    'L32 sends a short form status as wparam=105  Lparam regards the status condition: 1 = Connected to a station logger32 1 or higher; 0 = Disconnected from a station
                    Label3.Text = "Received message 105"


                Case 109   'Logger32 tells CheckCNTy that the toggle for   "Log Band and Mode changes" has been changed
                    If ToolStripMenuItem2.Checked = True Then
                    End If


                Case 111   'Logger32 reports current DXCC
                    ' A county that CheckCNTY reported as new is added to the not-confirmed list
                    ' here, so the next contact in that county reports "Not confirmed". Clearing
                    ' flagNew stops a repeated 111 from counting it twice.
                    If flagNew Then
                        tempCNTYnotcfmed = tempCNTYnotcfmed & strCNTYfromL32 & vbNewLine
                        totalNotCfmed = totalNotCfmed + 1
                        ToolTip1.SetToolTip(Label4, "Cfmed:" & Str(totalCfmed) & "  not Cfmed:" & Str(totalNotCfmed) & "  " & Path.GetFileName(fileName))
                    End If
                    flagNew = False
                    frmSummary.Label4.Text = Str(totalCfmed + totalNotCfmed)
                    frmSummary.Label5.Text = Str(totalCfmed)
                    frmSummary.Label6.Text = Str(totalNotCfmed)

                Case Else

            End Select
        End If

        MyBase.WndProc(m)

    End Sub

    Private Sub Command1_Click(eventSender As Object, eventArgs As EventArgs) Handles Command1.Click

        Dim Quote As String = sndText.Text
        ' Sends only when there is text and the handle from message 3 has arrived.
        If Len(Quote) > 0 And Logger32TextBoxhWnd <> 0 Then
            SendMessage(Logger32TextBoxhWnd, 12, 0, Quote)

        End If
        AppActivate("Logger32")

    End Sub

    Private Sub Command2_Click(eventSender As Object, eventArgs As EventArgs) Handles Command2.Click


        ' Pairs with Command5, which sends the same two messages with 0 to allow them again.
        PostMessage(L32hWnd, L32Msg, 25, 1)    'Inhibit logging events triggered from INI file mode change actions (1 = inhibit, 0 = allow)
        PostMessage(L32hWnd, L32Msg, 26, 1)    ' PREVENTS LOGGER32 FROM LOGGING A NEW QSO! (1 = inhibit, 0 = allow)
        'Suppress change of frequency and modes while updating from eQSL
        AppActivate("Logger32")

    End Sub
    Private Sub Command3_Click(eventSender As Object, eventArgs As EventArgs) Handles Command3.Click
        PostMessage(L32hWnd, L32Msg, 12, 0)
        AppActivate("Logger32")

    End Sub
    Private Sub Command4_Click(eventSender As Object, eventArgs As EventArgs) Handles Command4.Click
        ' This sends a message to LOGGER32 to tap a button:  button code must be placed in the Wparam variable
        'wParam = 10   change freq to 1952000
        'wParam = 11  tx on freq 1952000
        PostMessage(L32hWnd, L32Msg, 11, 0)
        AppActivate("Logger32")
    End Sub

    Private Sub Command5_Click(eventSender As Object, eventArgs As EventArgs) Handles Command5.Click
        ' Send message 25 and 26 as logger32 to re-engage the flags preventing action and logging as a result of L32 SENDMESSAGE commands
        PostMessage(L32hWnd, L32Msg, 25, 0)   '25-0 re-activates the logging for new qso and mode and frequency changes when message is sent as wparam
        PostMessage(L32hWnd, L32Msg, 26, 0)   '26-0 allows mode and frequency changes and/or logging a new qso when message is sent as wparam
        AppActivate("Logger32")

    End Sub
    Private Sub frmMain_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        ' First declare my hanlde to this program
        GhW = Handle

        'Force a registered Windows Message interface to the multi-macro station program

        Timer.Enabled = False
        rejectRetry = 200
        isLogger32There = 5000
        ' Shrinks the window to the two 176-pixel labels at the top, and the other controls lie
        ' outside this area.
        Width = 180
        Height = 44

        connectToLogger32()
        EnableAutoTransferToolStripMenuItem.Checked = My.Settings.EnableAutoTransfer
        EnableAudioAlertToolStripMenuItem.Checked = My.Settings.EnableAudioAlert
        ToolStripMenuItem2.Checked = My.Settings.EnableeQSLCheck
        ToolStripMenuItem5.Checked = My.Settings.EnableAutoDownload
        frmCheckLocation.Show()
        eQSLPath = My.Application.Info.DirectoryPath
        eQSLFile = eQSLPath & "\AGmemberlistdated.txt"
        ' Returning here also skips reading the logbook and the auto download, so the county lists
        ' stay empty until Create check file is used.
        If ToolStripMenuItem2.Checked Then
            If Not System.IO.File.Exists(eQSLFile) Then
                MsgBox("AGMemberListDated.txt not found" & vbNewLine & "Download AGMemberListDated.txt then reopen CheckCNTY")
                Return

            End If
        End If

        fileNameAlert = TextBox4.Text
        fileName = TextBox3.Text
        Try
            ' File 1 is left open for CreateCNTYtext, which reads and closes it.
            FileOpen(1, fileName, OpenMode.Input)
        Catch ex As Exception
            MsgBox("Logbook ADIF not found. Open correct Logbook ADIF.")
            Return
        End Try
        CreateCNTYtext()
        If ToolStripMenuItem5.Checked Then
            Label4.Text = "Downloading eQSL user list"
            ' Timer2 fires once after 5 seconds, so the download starts after the form has loaded.
            Timer2.Enabled = True


        End If

    End Sub

    Private Sub frmMain_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
        ' tell Logger32 we are shutting down (0 = shutdown)
        If Connected = True Then
            ' Sent synchronously with 0 meaning shutdown, and only while connected.
            SendMessage(L32hWnd, L32Msg, 4, 0)
        End If
        My.Settings.EnableAutoTransfer = EnableAutoTransferToolStripMenuItem.Checked
        My.Settings.EnableAudioAlert = EnableAudioAlertToolStripMenuItem.Checked
        My.Settings.EnableeQSLCheck = ToolStripMenuItem2.Checked
        My.Settings.EnableAutoDownload = ToolStripMenuItem5.Checked


        frmSub.Close()
        frmSummary.Close()
    End Sub
    Private Sub RichTextBox1_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles RichTextBox1.TextChanged




        If RichTextBox1.Text <> "" Then

            ' A lone "<EOR>" from Logger32 hides the popup and resets its colour.
            If RichTextBox1.Text = "<EOR>" Then
                Label5.Text = "CheckCNTY"
                frmSub.Label2.ForeColor = Color.Black
                frmSub.Hide()
            Else
                RichTextBox1.SelectionStart = Len(RichTextBox1.Text)
                posDXCC = InStr(RichTextBox1.Text, "<APP_COUNTRY:")
                ' This uses the same one-or-two-digit length rule as the logbook parser.
                ' "<APP_COUNTRY:" is 13 characters, so ">" at +14 means a one-digit length.
                If Mid(RichTextBox1.Text, posDXCC + 14, 1) = ">" Then
                    lenDXCC = Val(Mid(RichTextBox1.Text, posDXCC + 13, 1))
                    strDXCC = Mid(RichTextBox1.Text, posDXCC + 15, lenDXCC)
                Else
                    lenDXCC = Val(Mid(RichTextBox1.Text, posDXCC + 13, 2))
                    strDXCC = Mid(RichTextBox1.Text, posDXCC + 16, lenDXCC)
                End If
                ' Only these three entities are checked, matching the three DXCC codes kept when
                ' the logbook is read.
                If strDXCC = "USA" Or strDXCC = "Alaska" Or strDXCC = "Hawaiian Islands" Then
                    posCNTY = InStr(RichTextBox1.Text, "<APP_CNTY:")
                    posState = InStr(RichTextBox1.Text, "<STATE:2>")
                    ' Both STATE and APP_CNTY are needed. Without them no county check runs, but
                    ' the call is still parsed below.
                    If posCNTY <> 0 And posState <> 0 Then
                        strState = Mid(RichTextBox1.Text, posState + 9, 2)
                        If Mid(RichTextBox1.Text, posCNTY + 11, 1) = ">" Then
                            lenCNTY = Val(Mid(RichTextBox1.Text, posCNTY + 10, 1))
                            strCNTYfromL32 = Mid(RichTextBox1.Text, posCNTY + 12, lenCNTY)
                        Else
                            lenCNTY = Val(Mid(RichTextBox1.Text, posCNTY + 10, 2))
                            strCNTYfromL32 = Mid(RichTextBox1.Text, posCNTY + 13, lenCNTY)
                        End If

                        ' Joined as "ST,County" to match the CNTY values read from the logbook,
                        ' e.g. STATE "MA" and APP_CNTY "Suffolk" give "MA,Suffolk".
                        strCNTYfromL32 = strState & "," & strCNTYfromL32
                        CheckCNTY()
                    End If
                    ' strCall is parsed after CheckCNTY has started Timer1. checkEQSL reads it on
                    ' the tick one second later, so it is already set by then.
                    posCall = InStr(RichTextBox1.Text, "<CALL:")
                    If posCall <> 0 Then
                        If Mid(RichTextBox1.Text, posCall + 7, 1) = ">" Then
                            lenCall = Val(Mid(RichTextBox1.Text, posCall + 6, 1))
                            strCall = Mid(RichTextBox1.Text, posCall + 8, lenCall)
                        Else
                            lenCall = Val(Mid(RichTextBox1.Text, posCall + 6, 2))
                            strCall = Mid(RichTextBox1.Text, posCall + 9, lenCall)
                        End If
                    End If


                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Confirmed is tested first, and a confirmed county gives neither a sound nor text sent to
    ''' Logger32.
    ''' </summary>
    Private Sub CheckCNTY()
        flagNew = False
        If InStr(tempCNTYcfmed, strCNTYfromL32 & vbNewLine) Then

            frmSub.Label1.Text = strCNTYfromL32
            frmSub.Label2.Text = "Confirmed"

        Else
            If InStr(tempCNTYnotcfmed, strCNTYfromL32 & vbNewLine) Then

                frmSub.Label1.Text = strCNTYfromL32
                frmSub.Label2.Text = "Not confirmed"
                frmSub.Label2.ForeColor = Color.Red
                PlaySound()
                SendToL32()

            Else
                ' flagNew is read when message 111 arrives, and that message adds the county to
                ' the not-confirmed list.
                flagNew = True
                frmSub.Label1.Text = strCNTYfromL32
                frmSub.Label2.Text = "New county !!!"
                frmSub.Label2.ForeColor = Color.Red
                PlaySound()
                SendToL32()
            End If
        End If
        frmSub.Show()
        ' Starts the one-second Timer1 that runs the eQSL lookup.
        Timer1.Enabled = True

        ' Gives focus back to Logger32 after the popup is shown.
        AppActivate("Logger32")

    End Sub

    Private Sub checkEQSL()
        If Not File.Exists(eQSLFile) Then Exit Sub

        flagUser = False
        tempString = ""
        strLine = ""
        ' Each line is split on commas. The first field must equal strCall exactly, the second
        ' field is sent as the comment, and the first match ends the search.
        Using sr As New StreamReader(eQSLFile, System.Text.Encoding.Default)

            While (sr.Peek() > -1)
                strLine = sr.ReadLine()
                strSplitArray = Split(strLine, ",")
                If strSplitArray(0) = strCall Then
                    flagUser = True
                    tempString = strSplitArray(1)
                    tempString = "eQSL " & tempString
                    SendEQSLtoL32()
                    Exit While
                End If

            End While
            If flagUser Then
                Label5.Text = tempString
            Else
                ' Cleared so that a call not found in the list leaves no text behind.
                tempString = ""
                Label5.Text = "not eQSL user"
            End If
            sr.Close()
        End Using

    End Sub

    Private Sub SendToL32()
        If Not EnableAutoTransferToolStripMenuItem.Checked Then Exit Sub

        ' Str puts a leading space before a non-negative number, so "Not confirmed" (13
        ' characters) is sent as "<QSLMSG: 13>Not confirmed".
        strADIF = "<QSLMSG:" & Str(Len(frmSub.Label2.Text)) & ">" & frmSub.Label2.Text
        ' Message 12 is WM_SETTEXT, which replaces the text of the Logger32 box whose handle
        ' arrived with message 3.
        SendMessage(Logger32TextBoxhWnd, 12, 0, strADIF)
        AppActivate("Logger32")

    End Sub

    Private Sub SendEQSLtoL32()
        If Not EnableAutoTransferToolStripMenuItem.Checked Then Exit Sub

        strADIF = "<COMMENT:" & Str(Len(tempString)) & ">" & tempString
        SendMessage(Logger32TextBoxhWnd, 12, 0, strADIF)
        AppActivate("Logger32")

    End Sub
    Private Sub Timer_Tick(eventSender As Object, eventArgs As EventArgs) Handles Timer.Tick


        ' wait until specified timer elapses to find logger32
        If Timer.Interval = isLogger32There Then        'if Logger32 not in registry, wait 5 sec for startup
            L32hWnd = FindWindow(vbNullString, "Logger32")
            If L32hWnd = 0 Then        ' If Logger32 can't be seen, then exit and allow this timer to trigger again
                Exit Sub
            End If

            Timer.Enabled = False          'If Logger32 is running, get the windows message 

            L32Msg = RegisterWindowMessage("Logger32 1")  'request windows message
            'wait .2 seconds for windows message response (MSGreply)
            tBuffer = "Logger32 1"
            PostMessage(L32hWnd, L32Msg, 1, GhW)     ' send message to register myhWnd with Logger32

            Exit Sub

        End If

        'ON TIMER TICK, L32Msg contains this instance of the attempted connection to Logger32.  Trying different windows messages
        Select Case L32Msg
            ' RegisterWindowMessage returns the same value for the same string, so comparing
            ' against each name tells which one was last tried. The names go from "Logger32 1" to
            ' "Logger32 5", and after the fifth rejection it gives up.
            Case RegisterWindowMessage("Logger32 1")          'You tried "Logger32 1" message and it didn't work.  Try "Logger32 2"
                tBuffer = "Logger32 2"
                L32Msg = RegisterWindowMessage("Logger32 2")
                PostMessage(L32hWnd, L32Msg, 1, GhW)     '1 = Logger32 REGISTER with hWnd of MMKS program
                Label2.Text = "Attempting connection with Logger32 2"
                Exit Select
            Case RegisterWindowMessage("Logger32 2")          'You tried "Logger32 2" message and it didn't work.  Try "Logger32 3"
                tBuffer = "Logger32 3"
                L32Msg = RegisterWindowMessage("Logger32 3")
                PostMessage(L32hWnd, L32Msg, 1, GhW)     '1 = Logger32 REGISTER with hWnd of MMKS program
                Label2.Text = "Attempting connection with Logger32 3"
                Exit Select
            Case RegisterWindowMessage("Logger32 3")          'Another registered message has failed
                tBuffer = "Logger32 4"
                L32Msg = RegisterWindowMessage("Logger32 4")
                PostMessage(L32hWnd, L32Msg, 1, GhW)     '1 = Logger32 REGISTER with hWnd of MMKS program
                Label2.Text = "Attempting connection with Logger32 4"
                Exit Select
            Case RegisterWindowMessage("Logger32 4")          'You tried "Logger32 4" message and it didn't work.  Try "Logger32 5"
                tBuffer = "Logger32 5"
                L32Msg = RegisterWindowMessage("Logger32 5")
                PostMessage(L32hWnd, L32Msg, 1, GhW)     '1 = Logger32 REGISTER with hWnd of MMKS program
                Label2.Text = "Attempting connection with Logger32 5"
                Exit Select
            Case RegisterWindowMessage("Logger32 5")          'You tried "Logger32 5" message and it didn't work.  Give up
                Timer.Enabled = False
                MsgBox("Unable to connect to Logger32.  I tried 5 different registered messages and all were rejected", vbOKOnly, "Too busy")
                Label5.Text = "Connection failed.  Too busy"
                Label2.Text = "Failed to connect to Logger32"


        End Select
        ' Every tick ends with the timer disabled, and only another rejection in WndProc re-arms
        ' it.
        Timer.Enabled = False         'Turn off timer 
    End Sub






    ''' <summary>
    ''' Builds the county lists from the logbook, which the caller has already opened as file 1. It
    ''' needs two passes because a county goes to the not-confirmed list only if no line anywhere in
    ''' the file confirms it, so the confirmed list must be complete first. Each entry ends with
    ''' vbNewLine. Afterwards every worked county sits in exactly one list, so confirmed plus
    ''' not-confirmed equals the worked total.
    ''' </summary>
    Private Sub CreateCNTYtext()

        tempCNTYcfmed = ""
        tempCNTYnotcfmed = ""
        tempCNTYworked = ""
        totalCfmed = 0
        totalNotCfmed = 0
        totalWorked = 0

        While Not EOF(1) ' Loop through file

            strLine = ""
            ' Read in data pertaining to 1 line entry per iteration.
            strLine = LineInput(1)

            posDXCC = InStr(strLine, "<DXCC:")
            ' The DXCC length is read as a single digit and the code is padded to three digits.
            ' For example, "<DXCC:1>6" gives "006", a three-digit code stays as it is, and a lone
            ' "0" stays "0".
            lenDXCC = Val(Mid(strLine, posDXCC + 6, 1))
            strDXCC = Mid(strLine, posDXCC + 8, lenDXCC)
            If lenDXCC = 1 And strDXCC <> "0" Then
                strDXCC = "00" & strDXCC
            ElseIf lenDXCC = 2 Then
                strDXCC = "0" & strDXCC
            End If
            If strDXCC = "291" Or strDXCC = "110" Or strDXCC = "006" Then
                posCNTY = InStr(strLine, "<CNTY:")
                ' "<CNTY:" is six characters, so the length digits start at +6. One digit puts ">"
                ' at +7 and the value at +8. Otherwise two digits are assumed and the value starts
                ' at +9, e.g. "<CNTY:10>MA,Suffolk" gives length 10 and "MA,Suffolk".
                If Mid(strLine, posCNTY + 7, 1) = ">" Then
                    lenCNTY = Val(Mid(strLine, posCNTY + 6, 1))
                    strCNTY = Mid(strLine, posCNTY + 8, lenCNTY)
                Else
                    lenCNTY = Val(Mid(strLine, posCNTY + 6, 2))
                    strCNTY = Mid(strLine, posCNTY + 9, lenCNTY)
                End If

                strCNTY = strCNTY & vbNewLine

                posQSL = InStr(strLine, "<QSL_RCVD:1>Y")
                posEQSL = InStr(strLine, "<EQSL_QSL_RCVD:1>Y")
                If InStr(tempCNTYworked, strCNTY) = 0 Then
                    tempCNTYworked = tempCNTYworked & strCNTY
                    totalWorked = totalWorked + 1
                End If

                If posQSL <> 0 Or posEQSL <> 0 Then
                    If InStr(tempCNTYcfmed, strCNTY) = 0 Then
                        tempCNTYcfmed = tempCNTYcfmed & strCNTY
                        totalCfmed = totalCfmed + 1
                    End If
                End If
            End If
        End While
        FileClose()
        TextBox1.Text = tempCNTYcfmed

        ' The first pass closed file 1, so it is reopened here for the second pass.
        FileOpen(1, fileName, OpenMode.Input)
        While Not EOF(1) ' Loop through file

            strLine = ""
            ' Read in data pertaining to 1 line entry per iteration.
            strLine = LineInput(1)

            posDXCC = InStr(strLine, "<DXCC:")
            lenDXCC = Val(Mid(strLine, posDXCC + 6, 1))
            strDXCC = Mid(strLine, posDXCC + 8, lenDXCC)
            If lenDXCC = 1 And strDXCC <> "0" Then
                strDXCC = "00" & strDXCC
            ElseIf lenDXCC = 2 Then
                strDXCC = "0" & strDXCC
            End If
            If strDXCC = "291" Or strDXCC = "110" Or strDXCC = "006" Then
                posCNTY = InStr(strLine, "<CNTY:")
                If Mid(strLine, posCNTY + 7, 1) = ">" Then
                    lenCNTY = Val(Mid(strLine, posCNTY + 6, 1))
                    strCNTY = Mid(strLine, posCNTY + 8, lenCNTY)
                Else
                    lenCNTY = Val(Mid(strLine, posCNTY + 6, 2))
                    strCNTY = Mid(strLine, posCNTY + 9, lenCNTY)
                End If

                strCNTY = strCNTY & vbNewLine
                ' A county is skipped if any line confirms it, and it is added only once.
                If InStr(tempCNTYcfmed, strCNTY) = 0 Then
                    If InStr(tempCNTYnotcfmed, strCNTY) = 0 Then
                        tempCNTYnotcfmed = tempCNTYnotcfmed & strCNTY
                        totalNotCfmed = totalNotCfmed + 1
                    End If
                End If
            End If

        End While

        FileClose()

        Label4.Text = "Check file created"
        TextBox2.Text = tempCNTYnotcfmed
        ' Str's leading space separates each label from its count, e.g. "Cfmed: 12  not Cfmed:
        ' 30".
        ToolTip1.SetToolTip(Label4, "Cfmed:" & Str(totalCfmed) & "  not Cfmed:" & Str(totalNotCfmed) & "  " & Path.GetFileName(fileName))


    End Sub

    Private Sub PlaySound()
        If fileNameAlert = "" Then Exit Sub
        If EnableAudioAlertToolStripMenuItem.Checked Then
            ' Plays in the background, so the call returns before the sound ends.
            My.Computer.Audio.Play(fileNameAlert)
        End If

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub CreateCNTYtxtToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CreateCNTYtxtToolStripMenuItem1.Click
        OpenFileDialog1.Filter = "adi file(*.adi)|*.adi"
        OpenFileDialog1.FileName = fileName

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

            fileName = OpenFileDialog1.FileName
            TextBox3.Text = fileName
        End If
        ' If the dialog is cancelled, the previous file is read again.
        Try
            FileOpen(1, fileName, OpenMode.Input)
        Catch ex As Exception
            MsgBox("Logbook ADIF not found. Open correct Logbook ADIF.")
            Return
        End Try
        CreateCNTYtext()
    End Sub

    Private Sub SelectWavFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectWavFileToolStripMenuItem.Click
        OpenFileDialog2.Filter = "wav file(*.wav)|*.wav"
        OpenFileDialog2.FileName = fileNameAlert

        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            fileNameAlert = OpenFileDialog2.FileName
            TextBox4.Text = fileNameAlert
        End If
    End Sub

    Private Sub Label5_MouseDown(sender As Object, e As MouseEventArgs) Handles Label5.MouseDown
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            mousePoint = New Point(e.X, e.Y)
        End If
    End Sub

    Private Sub Label5_MouseMove(sender As Object, e As MouseEventArgs) Handles Label5.MouseMove
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' Moves the window by how far the mouse has travelled since MouseDown, so the small
            ' form can be dragged by Label5.
            Me.Location = New Point(Me.Location.X + e.X - mousePoint.X, Me.Location.Y + e.Y - mousePoint.Y)
        End If

    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Label4.Text = "Downloading eQSL user list"

        Download()
    End Sub

    Private Sub Download()
        Dim webClient As New System.Net.WebClient
        ' Overwrites the member list once all of it has arrived, so a failed download keeps the
        ' old one; the call blocks the UI until the download finishes.
        Try
            File.WriteAllBytes(eQSLFile, webClient.DownloadData("http://www.eqsl.cc/qslcard/DownloadedFiles/AGMemberListDated.txt"))
            Label4.Text = "eQSL user list downloaded"
        Catch ex As Exception
            Label4.Text = "eQSL user list download failed"
        End Try


    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Timer1 is disabled only after a lookup runs.
        If ToolStripMenuItem2.Checked Then
            checkEQSL()
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        frmSummary.Label4.Text = Str(totalCfmed + totalNotCfmed)
        frmSummary.Label5.Text = Str(totalCfmed)
        frmSummary.Label6.Text = Str(totalNotCfmed)
        frmSummary.Show()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        Download()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        PlaySound()
    End Sub

End Class
