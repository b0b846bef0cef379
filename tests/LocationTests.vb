''' <summary>The location dialog that the start opens.</summary>
Public Class LocationTests

    <Fact>
    Public Sub Accept_Location_resets_the_timers_sets_SPRINT_and_hides_the_dialog()
        OnUi(Sub() RunProgram(Sub(main)
                                  ' The default instance from Program.Forms is the dialog that the
                                  ' start opened, so its Visible state shows what the start did.
                                  Dim dialog = Program.Forms.frmCheckLocation
                                  Assert.True(dialog.Visible)
                                  ' Non-zero texts go in first, so the assert below proves that
                                  ' Accept reset all three timers.
                                  dialog.lblBandTimer.Text = "001:02:03"
                                  main.lblCPMTimer.Text = "001:02:03"
                                  main.lblSprintTimer.Text = "001:02:03"
                                  dialog.btnAccept.PerformClick()
                                  Assert.Equal({"000:00:00", "000:00:00", "000:00:00"}, {dialog.lblBandTimer.Text, main.lblCPMTimer.Text, main.lblSprintTimer.Text})
                                  ' Accept also stores "SPRINT" as the participation, checks
                                  ' radSPRINT and starts TimerCPM.
                                  Assert.Equal("SPRINT", Program.Settings.activeParticipation)
                                  Assert.True(main.radSPRINT.Checked)
                                  Assert.True(main.TimerCPM.Enabled)
                                  Assert.False(dialog.Visible)
                              End Sub))
    End Sub

    <Fact>
    Public Sub Each_choice_is_saved_at_once_and_Change_Location_preselects_it()
        OnUi(Sub() RunProgram(Sub(main)
                                  Dim dialog = Program.Forms.frmCheckLocation
                                  ' PerformClick, rather than setting Checked, runs the click
                                  ' handlers that do the saving.
                                  dialog.radDom.PerformClick()
                                  dialog.radFixed.PerformClick()
                                  ' Reload reads the stored settings back, so the asserted values
                                  ' are those saved by the clicks, not only values held in memory.
                                  Program.Settings.Reload()
                                  Assert.Equal({"Dom", "FIXED"}, {Program.Settings.myCountry, Program.Settings.myFixedOrRoving})
                                  dialog.radDx.PerformClick()
                                  dialog.radRoving.PerformClick()
                                  Program.Settings.Reload()
                                  Assert.Equal({"Dx", "ROVING"}, {Program.Settings.myCountry, Program.Settings.myFixedOrRoving})
                                  ' Both buttons are cleared first so that Change Location must
                                  ' set them again from the saved choices.
                                  dialog.radDx.Checked = False
                                  dialog.radRoving.Checked = False
                                  dialog.btnChangeLocation.PerformClick()
                                  Assert.True(dialog.radDx.Checked)
                                  Assert.True(dialog.radRoving.Checked)
                                  Assert.False(dialog.btnChangeLocation.Visible)
                                  ' Change Location hides its own button and makes the dialog at
                                  ' least tall enough to show GroupBox2.
                                  Assert.True(dialog.ClientSize.Height >= dialog.GroupBox2.Bottom)
                              End Sub))
    End Sub

End Class
