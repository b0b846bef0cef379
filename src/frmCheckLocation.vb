''' <summary>
''' Lets the user confirm or change the station's location settings before the timers start. Change
''' Location reveals the Fixed/Roving and Dom/Dx radio pairs, preselects them from the saved
''' settings and enlarges the form. Each radio click writes its choice to My.MySettings and saves it
''' at once. Accept resets the timer labels on this form and frmMain, starts frmMain's TimerCPM,
''' switches participation to SPRINT and hides the form rather than closing it.
''' </summary>
Public Class frmCheckLocation

    ''' <summary>
    ''' Each timer label is reset to 000:00:00 before TimerCPM is enabled, so counting starts from
    ''' zero. Hiding the form instead of closing it keeps its state for the next time it is shown.
    ''' </summary>
    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Me.lblBandTimer.Text = "000:00:00"
        frmMain.lblCPMTimer.Text = "000:00:00"
        frmMain.TimerCPM.Enabled = True
        frmMain.lblSprintTimer.Text = "000:00:00"
        Me.Top = My.MySettings.Default.lastTop
        Me.Left = Me.lblBand.Width + 10
        My.MySettings.Default.activeParticipation = "SPRINT"
        frmMain.radSPRINT.Checked = True
        Me.Visible = False
    End Sub

    Private Sub btnChangeLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeLocation.Click
        With Me
            .radFixed.Visible = True
            .radRoving.Visible = True
            .btnChangeLocation.Visible = False

            ' A saved value other than FIXED or ROVING leaves both buttons unchecked. Likewise,
            ' anything other than Dom or Dx leaves radDom and radDx unchecked below.
            If My.MySettings.Default.myFixedOrRoving = "FIXED" Then
                .radFixed.Checked = True
            ElseIf My.MySettings.Default.myFixedOrRoving = "ROVING" Then
                .radRoving.Checked = True
            End If

            .radDx.Visible = True
            .radDom.Visible = True
            If My.MySettings.Default.myCountry = "Dom" Then
                .radDom.Checked = True
            ElseIf My.MySettings.Default.myCountry = "Dx" Then
                .radDx.Checked = True
            End If
            ' A client height of 157 is enough to reveal GroupBox2, which ends at 113 + 40 = 153.
            .ClientSize = New Size(.ClientSize.Width, 157)
        End With
    End Sub

    ''' <summary>
    ''' Each radio handler sets both buttons of its pair explicitly, so exactly one stays checked.
    ''' It saves the setting at once so the choice persists beyond this session.
    ''' </summary>
    Private Sub radDom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radDom.Click
        My.MySettings.Default.myCountry = "Dom"
        Call CheckCNTY.swapList(25) : My.MySettings.Default.Save()
        With Me
            .radDom.Enabled = False ' Don't allow className.Check event on radDom
            .radDom.Checked = True
            .radDx.Checked = False
            .radDom.Enabled = True
        End With
    End Sub

    Private Sub radDx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radDx.Click
        My.MySettings.Default.myCountry = "Dx"
        Call CheckCNTY.swapList(25) : My.MySettings.Default.Save()
        With Me
            .radDx.Enabled = False ' Don't allow className.Check event on radDx
            .radDom.Checked = False
            .radDx.Checked = True
            .radDx.Enabled = True
        End With
    End Sub

    Private Sub radFixed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radFixed.Click
        With Me
            .radFixed.Enabled = False ' Don't allow className.Check event on radFixed
            .radRoving.Checked = False
            .radFixed.Checked = True
            .radFixed.Enabled = True
        End With
        My.MySettings.Default.myFixedOrRoving = "FIXED" : My.MySettings.Default.Save()
    End Sub

    Private Sub radRoving_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radRoving.Click
        With Me
            .radRoving.Enabled = False ' Don't allow className.Check event on radRoving
            .radFixed.Checked = False
            .radRoving.Checked = True
            .radRoving.Enabled = True
        End With
        My.MySettings.Default.myFixedOrRoving = "ROVING" : My.MySettings.Default.Save()
    End Sub

End Class
