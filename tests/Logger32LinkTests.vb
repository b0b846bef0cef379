''' <summary>The jobs done with Logger32, played by its stand-in.</summary>
Public Class Logger32LinkTests

    ''' <summary>
    ''' MA,Suffolk is in the confirmed list read from logbook.adi, HI,Honolulu is in the not
    ''' confirmed list, and NY,Kings is in neither (see StartTests).
    ''' </summary>
    Private Const Confirmed = "<CALL:5>K1ABC <APP_COUNTRY:3>USA <STATE:2>MA <APP_CNTY:7>Suffolk <EOR>"
    Private Const NotConfirmed = "<CALL:6>KH6XYZ <APP_COUNTRY:16>Hawaiian Islands <STATE:2>HI <APP_CNTY:8>Honolulu <EOR>"
    Private Const NewCounty = "<CALL:4>W2AA <APP_COUNTRY:3>USA <STATE:2>NY <APP_CNTY:5>Kings <EOR>"

    <Fact>
    Public Sub A_record_shows_its_county_and_whether_it_is_confirmed_and_sends_QSLMSG()
        OnUi(Sub() RunProgram(Sub(main)
                                  main.EnableAutoTransferToolStripMenuItem.Checked = True
                                  ' sndText is emptied first so the test can see that a confirmed
                                  ' QSO sends nothing.
                                  Logger32().sndText.Text = ""
                                  Dim popup = Program.Forms.frmSub
                                  Send(Confirmed)
                                  Assert.True(popup.Visible)
                                  Assert.Equal({"MA,Suffolk", "Confirmed"}, {popup.Label1.Text, popup.Label2.Text})
                                  Assert.Equal("", Logger32().sndText.Text)
                                  Send(NotConfirmed)
                                  Assert.Equal({"HI,Honolulu", "Not confirmed"}, {popup.Label1.Text, popup.Label2.Text})
                                  Assert.Equal(Color.Red, popup.Label2.ForeColor)
                                  ' The QSLMSG length 13 is the length of "Not confirmed"; the 14
                                  ' below is the length of "New county !!!".
                                  Assert.Equal("<QSLMSG: 13>Not confirmed", Logger32().sndText.Text)
                                  Send(NewCounty)
                                  Assert.Equal({"NY,Kings", "New county !!!"}, {popup.Label1.Text, popup.Label2.Text})
                                  Assert.Equal("<QSLMSG: 14>New county !!!", Logger32().sndText.Text)
                                  ' A county whose name begins a confirmed or a not confirmed one of its state is new.
                                  Send("<CALL:4>K4GA <APP_COUNTRY:3>USA <STATE:2>GA <APP_CNTY:4>Clay <EOR>")
                                  Assert.Equal("New county !!!", popup.Label2.Text)
                                  Send("<CALL:4>N5TX <APP_COUNTRY:3>USA <STATE:2>TX <APP_CNTY:4>Jack <EOR>")
                                  Assert.Equal("New county !!!", popup.Label2.Text)
                              End Sub))
    End Sub

    <Fact>
    Public Sub Without_auto_transfer_nothing_is_sent_to_Logger32()
        OnUi(Sub() RunProgram(Sub(main)
                                  main.EnableAutoTransferToolStripMenuItem.Checked = False
                                  Logger32().sndText.Text = ""
                                  ' The check still runs and fills the popup; only the transfer to
                                  ' Logger32 is switched off.
                                  Send(NewCounty)
                                  Assert.Equal("New county !!!", Program.Forms.frmSub.Label2.Text)
                                  Assert.Equal("", Logger32().sndText.Text)
                              End Sub))
    End Sub

    <Fact>
    Public Sub Records_of_other_entities_or_without_STATE_are_not_checked_and_EOR_hides_the_popup()
        OnUi(Sub() RunProgram(Sub(main)
                                  Dim popup = Program.Forms.frmSub
                                  Send(Confirmed)
                                  ' A bare <EOR>, which is also what Logger32's Clear button
                                  ' writes, hides the popup and sets Label2 back to black.
                                  Send("<EOR>")
                                  Assert.False(popup.Visible)
                                  Assert.Equal(Color.Black, popup.Label2.ForeColor)
                                  ' A record whose APP_COUNTRY is England, and one with no STATE
                                  ' field, both leave the popup hidden.
                                  Send("<CALL:4>G3AA <APP_COUNTRY:7>England <STATE:2>MA <APP_CNTY:7>Suffolk <EOR>")
                                  Send("<CALL:5>K1ABC <APP_COUNTRY:3>USA <APP_CNTY:7>Suffolk <EOR>")
                                  Assert.False(popup.Visible)
                              End Sub))
    End Sub

    <Fact>
    Public Sub A_logged_new_county_is_not_confirmed_at_the_next_record()
        OnUi(Sub() RunProgram(Sub(main)
                                  Send(NewCounty)
                                  ' Log posts wParam 111 to the program; NY,Kings is then counted
                                  ' as not confirmed, so the count goes from 3 to 4 in both the
                                  ' tooltip and frmSummary.Label6.
                                  Logger32().LogButton.PerformClick()
                                  Assert.True(WaitFor(Function() main.ToolTip1.GetToolTip(main.Label4) = "Cfmed: 3  not Cfmed: 4  logbook.adi"))
                                  Assert.Equal(" 4", Program.Forms.frmSummary.Label6.Text)
                                  ' Clear ends the current QSO, so the next Send is a fresh record
                                  ' of the same county.
                                  Logger32().ClearButton.PerformClick()
                                  Send(NewCounty)
                                  Assert.Equal("Not confirmed", Program.Forms.frmSub.Label2.Text)
                                  ' A second 111 for the same QSO counts nothing more.
                                  Logger32().LogButton.PerformClick()
                                  ' There is no change to wait for, so a fixed 200 ms pump gives
                                  ' any second count time to appear.
                                  WaitFor(Function() False, 200)
                                  Assert.Equal(" 4", Program.Forms.frmSummary.Label6.Text)
                              End Sub))
    End Sub

    ''' <summary>
    ''' LOGGER32_BUSY makes Logger32Form reject the names "Logger32 1" up to "Logger32
    ''' &lt;busy&gt;": with 2 the third name is accepted, and with 5 every name is rejected and the
    ''' program gives up.
    ''' </summary>
    <Theory>
    <InlineData("2", "Connected to Logger32 using RegisteredWindowsMessage: Logger32 3", "CheckCNTY")>
    <InlineData("5", "Failed to connect to Logger32", "Connection failed.  Too busy")>
    Public Sub A_rejected_name_leads_to_the_next_one_until_the_fifth(busy As String, status As String, label As String)
        OnUi(Sub()
                 ' Logger32Form reads the variable at each registration, so it must be set before
                 ' the run; Finally clears it so that later tests connect with the first name.
                 Environment.SetEnvironmentVariable("LOGGER32_BUSY", busy)
                 Try
                     RunProgram(Sub(main)
                                    Assert.True(WaitFor(Function() main.Label2.Text = status))
                                    Assert.Equal(label, main.Label5.Text)
                                End Sub)
                 Finally
                     Environment.SetEnvironmentVariable("LOGGER32_BUSY", Nothing)
                 End Try
                 ' Only the case where all names are rejected shows a message box.
                 If busy = "5" Then Assert.Equal({"Unable to connect to Logger32.  I tried 5 different registered messages and all were rejected"}, MessageBoxes)
             End Sub)
    End Sub

    <Fact>
    Public Sub Logger32_not_found_is_looked_for_again_after_5_seconds()
        OnUi(Sub()
                 Dim window = Logger32()
                 ' Host.FindWindow matches forms by title, so the renamed window is not found at
                 ' the start.
                 window.Text = "Logger32 closed"
                 Try
                     RunProgram(Sub(main)
                                    Assert.Equal("Logger32 not found", main.Label5.Text)
                                    window.Text = "Logger32"
                                    ' Once the title is back, the program should search again
                                    ' within 5 seconds, and the 7000 ms wait allows for that.
                                    Assert.True(WaitFor(Function() Connected, 7000))
                                End Sub)
                 Finally
                     ' The title is restored even if the body fails, so that later tests find the
                     ' window.
                     window.Text = "Logger32"
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub Messages_3_99_and_105_from_Logger32_are_taken_in()
        OnUi(Sub() RunProgram(Sub(main)
                                  Dim box As TextBox = Logger32().sndText
                                  ' Logger32Form answers message 3 by posting back its sndText
                                  ' handle, and the program must have kept that handle.
                                  Assert.Equal(box.Handle, Logger32TextBoxhWnd)
                                  ' PostText holds "wParam lParam": 99 with 2 selects radio 2, and
                                  ' 105 updates Label3.
                                  Logger32().PostText.Text = "99 2"
                                  Logger32().PostButton.PerformClick()
                                  Logger32().PostText.Text = "105 1"
                                  Logger32().PostButton.PerformClick()
                                  Assert.True(WaitFor(Function() main.Label3.Text = "Received message 105"))
                                  Assert.Equal("Using Radio 2", RadioInUse)
                              End Sub))
    End Sub

    <Fact>
    Public Sub The_buttons_send_text_and_commands_and_Exit_sends_4()
        OnUi(Sub()
                 ' The collection is taken before the run so that it can still be read after the
                 ' main form has closed.
                 Dim messages As ListBox.ObjectCollection = Logger32().Messages.Items
                 RunProgram(Sub(main)
                                main.sndText.Text = "CQ test"
                                main.Command1.PerformClick()
                                Assert.Equal("CQ test", Logger32().sndText.Text)
                                ' Clearing the collection leaves only the messages from the four
                                ' buttons to be counted.
                                messages.Clear()
                                For Each button In {main.Command2, main.Command5, main.Command4, main.Command3}
                                    button.PerformClick()
                                Next
                                Assert.True(WaitFor(Function() messages.Count = 6))
                                ' Each entry is "wParam lParam" as Logger32Form logs it, so the
                                ' four buttons must produce these six messages in this order.
                                Assert.Equal({"25 1", "26 1", "25 0", "26 0", "11 0", "12 0"}, messages.Cast(Of String)())
                            End Sub)
                 ' Logger32Form reads the lParam of message 4 as a string, so "4 0" means that
                 ' Exit sent the text "0".
                 Assert.Equal("4 0", messages(messages.Count - 1))
             End Sub)
    End Sub

End Class
