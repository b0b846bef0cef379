''' <summary>
''' Checks what the start leaves in place with the default logbook.adi: the window size and Label5
''' colour, the Logger32 connection under its first registered name, and the confirmed and not
''' confirmed county lists with their tooltip counts. It also checks that a missing logbook gives a
''' single message box and leaves Label4 empty.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_opens_the_small_window_connected_to_Logger32()
        OnUi(Sub() RunProgram(Sub(main)
                                  Assert.Equal(New Size(180, 44), main.Size)
                                  Assert.Equal("CheckCNTY", main.Label5.Text)
                                  Assert.Equal(Color.LightGreen, main.Label5.BackColor)
                                  ' No test that uses this start sets LOGGER32_BUSY, so the first
                                  ' name tried is accepted.
                                  Assert.Equal("Connected to Logger32 using RegisteredWindowsMessage: Logger32 1", main.Label2.Text)
                              End Sub))
    End Sub

    <Fact>
    Public Sub Start_reads_the_logbook_into_the_confirmed_and_not_confirmed_lists()
        OnUi(Sub() RunProgram(Sub(main)
                                  Assert.Equal("Check file created", main.Label4.Text)
                                  Assert.Equal("AK,Anchorage" & vbCrLf & "MA,Suffolk" & vbCrLf & "GA,Clayton" & vbCrLf, main.TextBox1.Text)
                                  Assert.Equal("CT,Hartford" & vbCrLf & "HI,Honolulu" & vbCrLf & "TX,Jackson" & vbCrLf, main.TextBox2.Text)
                                  Assert.Equal("Cfmed: 3  not Cfmed: 3  logbook.adi", main.ToolTip1.GetToolTip(main.Label4))
                              End Sub))
    End Sub

    <Fact>
    Public Sub Start_with_a_missing_logbook_says_so_and_reads_nothing()
        ' "missing.adi" is combined with the data folder into the path of a logbook that does not
        ' exist.
        OnUi(Sub() RunProgram(Sub(main)
                                  Assert.Equal({"Logbook ADIF not found. Open correct Logbook ADIF."}, MessageBoxes)
                                  Assert.Equal("", main.Label4.Text)
                              End Sub, "missing.adi"))
    End Sub

End Class
