''' <summary>The eQSL user list, downloaded from the eQSL stand-in and looked up after each check.</summary>
Public Class EqslTests

    ''' <summary>
    ''' The program is expected to keep the downloaded list at this path in its own directory; the
    ''' first test checks its contents there and the second deletes it.
    ''' </summary>
    Private Shared ReadOnly ListFile As String = Program.Application.Info.DirectoryPath & "\AGmemberlistdated.txt"

    <Fact>
    Public Sub The_downloaded_list_tells_after_each_check_whether_the_station_uses_eQSL()
        ' A fresh temporary folder holds the file that eQSL.Program serves, and that server picks
        ' the file by the last segment of the request's URL only, so the name is all that must
        ' match.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "eQSL-" & Guid.NewGuid().ToString())).FullName
        File.WriteAllText(Path.Combine(folder, "AGMemberListDated.txt"), "K1XYZ,2026-01-02" & vbCrLf & "W2AA,2026-12-01" & vbCrLf)
        ' A listener on port 0 gets a free port from the system; it is stopped again so
        ' eQSL.Program can bind the same number.
        Dim free As New TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port = CType(free.LocalEndpoint, Net.IPEndPoint).Port.ToString()
        free.Stop()
        ' eQSL.Program.Main loops forever, so it runs on a background thread that ends with the
        ' test process.
        Dim server As New Thread(Sub() eQSL.Program.Main({folder, port})) With {.IsBackground = True}
        server.Start()
        ' The proxy sends the program's download to the local server, which answers a GET by the
        ' URL's last segment whatever host the request names.
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
        OnUi(Sub() RunProgram(Sub(main)
                                  ' The pause gives the server thread time to start listening
                                  ' before the first download.
                                  Thread.Sleep(500)
                                  main.ToolStripMenuItem3.PerformClick()
                                  Assert.Equal("eQSL user list downloaded", main.Label4.Text)
                                  Assert.Equal(File.ReadAllText(Path.Combine(folder, "AGMemberListDated.txt")), File.ReadAllText(ListFile))
                                  main.ToolStripMenuItem2.Checked = True
                                  main.EnableAutoTransferToolStripMenuItem.Checked = True
                                  ' W2AA is in the served list and W3BB is not, so Label5 shows
                                  ' W2AA's entry and then "not eQSL user".
                                  Send("<CALL:4>W2AA <APP_COUNTRY:3>USA <STATE:2>MA <APP_CNTY:7>Suffolk <EOR>")
                                  Assert.True(WaitFor(Function() main.Label5.Text = "eQSL 2026-12-01"))
                                  ' With auto transfer on, the result also reaches Logger32 as a
                                  ' COMMENT field whose length 15 is the 5 characters of "eQSL "
                                  ' plus the 10 of the list's second field.
                                  Assert.Equal("<COMMENT: 15>eQSL 2026-12-01", Logger32().sndText.Text)
                                  Send("<CALL:4>W3BB <APP_COUNTRY:3>USA <STATE:2>MA <APP_CNTY:7>Suffolk <EOR>")
                                  Assert.True(WaitFor(Function() main.Label5.Text = "not eQSL user"))
                                  ' A download that fails says so and keeps the list.
                                  File.Delete(Path.Combine(folder, "AGMemberListDated.txt"))
                                  ' With the served file deleted, the server answers 404 and the
                                  ' download fails.
                                  main.ToolStripMenuItem3.PerformClick()
                                  Assert.Equal("eQSL user list download failed", main.Label4.Text)
                                  ' The failed download leaves the earlier list in place.
                                  Assert.True(File.Exists(ListFile))
                              End Sub))
    End Sub

    <Fact>
    Public Sub With_the_check_on_and_no_list_the_start_says_so_and_reads_no_logbook()
        ' With no list and eQSLCheck:=True below, the start has nothing to read.
        File.Delete(ListFile)
        OnUi(Sub() RunProgram(Sub(main)
                                  ' Exactly one message box is shown, and an empty TextBox1 shows
                                  ' that the logbook was not read.
                                  Assert.Equal({"AGMemberListDated.txt not found" & vbNewLine & "Download AGMemberListDated.txt then reopen CheckCNTY"}, MessageBoxes)
                                  Assert.Equal("", main.TextBox1.Text)
                                  ' The lookup after a check finds no list and leaves the label as it is.
                                  Send("<CALL:4>W2AA <APP_COUNTRY:3>USA <STATE:2>MA <APP_CNTY:7>Suffolk <EOR>")
                                  ' A condition that never holds makes WaitFor simply pump
                                  ' messages for 1.5 s, so the check after the record can run.
                                  WaitFor(Function() False, 1500)
                                  Assert.Equal(1, MessageBoxes.Count)
                                  Assert.Equal("CheckCNTY", main.Label5.Text)
                              End Sub, eQSLCheck:=True))
    End Sub

End Class
