''' <summary>The jobs of the context menu on Label5, and moving the window with it.</summary>
Public Class MenuTests

    <Fact>
    Public Sub Create_check_file_reads_the_logbook_picked_and_keeps_it()
        ' A uniquely named temporary logbook makes the picked path different from the default
        ' logbook.adi.
        Dim logbook = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".adi")
        ' One QSO with QSL_RCVD Y and CNTY NY,Kings, so only the confirmed list gets an entry.
        File.WriteAllText(logbook, "<CALL:4>W2AA <DXCC:3>291 <CNTY:8>NY,Kings <QSL_RCVD:1>Y <EOR>" & vbCrLf)
        OnUi(Sub() RunProgram(Sub(main)
                                  ' The answer is set up before the click because the dialog opens
                                  ' inside PerformClick and only the timer in Answer can close it.
                                  Answer(main.OpenFileDialog1, logbook)
                                  main.CreateCNTYtxtToolStripMenuItem1.PerformClick()
                                  Assert.Equal("NY,Kings" & vbCrLf, main.TextBox1.Text)
                                  Assert.Equal("", main.TextBox2.Text)
                                  Assert.Equal(logbook, main.TextBox3.Text)
                                  ' The picked logbook is also saved in the settings for the next
                                  ' start.
                                  Assert.Equal(logbook, Program.Settings.adifFile)
                              End Sub))
    End Sub

    <Fact>
    Public Sub Show_summary_counts_the_lists()
        OnUi(Sub() RunProgram(Sub(main)
                                  main.ToolStripMenuItem4.PerformClick()
                                  Dim summary = Program.Forms.frmSummary
                                  Assert.True(summary.Visible)
                                  ' logbook.adi has 3 confirmed and 3 not confirmed counties;
                                  ' Label6 is the not confirmed count (it reaches 4 in
                                  ' Logger32LinkTests) and Label4 holds the total of 6.
                                  Assert.Equal({" 6", " 3", " 3"}, {summary.Label4.Text, summary.Label5.Text, summary.Label6.Text})
                              End Sub))
    End Sub

    <Fact>
    Public Sub Select_wav_file_keeps_the_wav_that_the_test_entry_plays()
        ' The data folder sits next to the test assembly.
        Dim wav = Path.Combine(Data, "alert.wav")
        OnUi(Sub() RunProgram(Sub(main)
                                  Answer(main.OpenFileDialog2, wav)
                                  main.SelectWavFileToolStripMenuItem.PerformClick()
                                  Assert.Equal(wav, main.TextBox4.Text)
                                  Assert.Equal(wav, Program.Settings.audioFile)
                                  ' Nothing is asserted about the sound; the click only has to
                                  ' complete without throwing.
                                  main.ToolStripMenuItem6.PerformClick()
                              End Sub))
    End Sub

    <Fact>
    Public Sub Dragging_Label5_moves_the_window_and_keeps_its_place()
        OnUi(Sub() RunProgram(Sub(main)
                                  Dim start = main.Location
                                  ' OnMouseDown and OnMouseMove are protected, so reflection calls
                                  ' them on Label5 as real mouse events would.
                                  Dim raise = Sub(name As String, x As Integer, y As Integer) GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.Label5, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
                                  raise("OnMouseDown", 10, 5)
                                  raise("OnMouseMove", 60, 45)
                                  ' Pressing at (10,5) and moving to (60,45) is an offset of
                                  ' (50,40), and the window must move by exactly that amount.
                                  Assert.Equal(New Point(start.X + 50, start.Y + 40), main.Location)
                                  Assert.Equal(main.Location, Program.Settings.Location)
                              End Sub))
    End Sub

    <Fact>
    Public Sub A_toggle_changed_in_the_menu_is_kept_for_the_next_start()
        ' The starting states are recorded first, so the test passes whichever values earlier runs
        ' left.
        Dim checkedBefore As Boolean() = Nothing
        OnUi(Sub() RunProgram(Sub(main)
                                  checkedBefore = {main.EnableAutoTransferToolStripMenuItem.Checked, main.EnableAudioAlertToolStripMenuItem.Checked}
                                  main.EnableAutoTransferToolStripMenuItem.PerformClick()
                                  main.EnableAudioAlertToolStripMenuItem.PerformClick()
                              End Sub))
        ' After the first run has closed, Reload reads what was saved, and the second run must
        ' show the same states in its menu.
        Program.Settings.Reload()
        Assert.Equal({Not checkedBefore(0), Not checkedBefore(1)}, {Program.Settings.EnableAutoTransfer, Program.Settings.EnableAudioAlert})
        OnUi(Sub() RunProgram(Sub(main) Assert.Equal({Not checkedBefore(0), Not checkedBefore(1)}, {main.EnableAutoTransferToolStripMenuItem.Checked, main.EnableAudioAlertToolStripMenuItem.Checked})))
    End Sub

End Class
