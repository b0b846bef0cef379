''' <summary>The jobs of the context menu on Label5.</summary>
Public Class MenuTests

    <Fact>
    Public Sub Create_check_file_reads_the_logbook_picked_and_keeps_it()
        Dim logbook = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".adi")
        File.WriteAllText(logbook, "<CALL:4>W2AA <DXCC:3>291 <CNTY:8>NY,Kings <QSL_RCVD:1>Y <EOR>" & vbCrLf)
        OnUi(Sub() RunProgram(Sub(main)
                                  Answer(main.OpenFileDialog1, logbook)
                                  main.CreateCNTYtxtToolStripMenuItem1.PerformClick()
                                  Assert.Equal("NY,Kings" & vbCrLf, main.TextBox1.Text)
                                  Assert.Equal("", main.TextBox2.Text)
                                  Assert.Equal(logbook, main.TextBox3.Text)
                                  Assert.Equal(logbook, Program.Settings.adifFile)
                              End Sub))
    End Sub

    <Fact>
    Public Sub Show_summary_counts_the_lists()
        OnUi(Sub() RunProgram(Sub(main)
                                  main.ToolStripMenuItem4.PerformClick()
                                  Dim summary = Program.Forms.frmSummary
                                  Assert.True(summary.Visible)
                                  Assert.Equal({" 5", " 2", " 3"}, {summary.Label4.Text, summary.Label5.Text, summary.Label6.Text})
                              End Sub))
    End Sub

    <Fact>
    Public Sub A_toggle_changed_in_the_menu_is_kept_for_the_next_start()
        Dim checkedBefore As Boolean() = Nothing
        OnUi(Sub() RunProgram(Sub(main)
                                  checkedBefore = {main.EnableAutoTransferToolStripMenuItem.Checked, main.EnableAudioAlertToolStripMenuItem.Checked}
                                  main.EnableAutoTransferToolStripMenuItem.PerformClick()
                                  main.EnableAudioAlertToolStripMenuItem.PerformClick()
                              End Sub))
        Program.Settings.Reload()
        Assert.Equal({Not checkedBefore(0), Not checkedBefore(1)}, {Program.Settings.EnableAutoTransfer, Program.Settings.EnableAudioAlert})
        OnUi(Sub() RunProgram(Sub(main) Assert.Equal({Not checkedBefore(0), Not checkedBefore(1)}, {main.EnableAutoTransferToolStripMenuItem.Checked, main.EnableAudioAlertToolStripMenuItem.Checked})))
    End Sub

End Class
