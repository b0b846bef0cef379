''' <summary>
''' Runs every test on one thread that owns all the forms, as the program's own thread does, and
''' starts the program there through its own My.Application.
''' </summary>
Public Module Ui

    Private ReadOnly work As New BlockingCollection(Of Action)()

    ' Starts the thread once, before the first test uses this module.
    Sub New()
        Dim thread As New Thread(Sub()
                                     ' Each run of the tests starts from the default settings, not from those an earlier
                                     ' run saved; here, where the program's own thread first reads them.
                                     For Each setting As System.Configuration.SettingsProperty In Program.Settings.Properties
                                         Program.Settings(setting.Name) = New System.Configuration.SettingsPropertyValue(setting).PropertyValue
                                     Next
                                     StartCloser()
                                     For Each job In work.GetConsumingEnumerable()
                                         job()
                                     Next
                                 End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
    End Sub

    Private stuck As Boolean

    ''' <summary>Runs the body on the UI thread; a body that never ends fails this test and the rest.</summary>
    Public Sub OnUi(body As Action)
        If stuck Then Throw New TimeoutException("The UI thread is stuck in an earlier test.")
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim done As New ManualResetEventSlim()
        work.Add(Sub()
                     Try
                         body()
                     Catch ex As Exception
                         failure = ExceptionDispatchInfo.Capture(ex)
                     End Try
                     done.Set()
                 End Sub)
        stuck = Not done.Wait(60000)
        If stuck Then Throw New TimeoutException("The test did not end.")
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Pumps the message loop until the condition holds or the time is up.</summary>
    Public Function WaitFor(condition As Func(Of Boolean), Optional milliseconds As Integer = 3000) As Boolean
        Dim deadline = Now.AddMilliseconds(milliseconds)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    ''' <summary>The texts of the message boxes shown so far; each is closed when it shows.</summary>
    Public ReadOnly MessageBoxes As New List(Of String)

    ' A timer of the UI thread that records and closes each message box.
    Private Sub StartCloser()
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each form In Application.OpenForms.Cast(Of Form)().ToList()
                                       Select Case form.GetType().Name
                                           Case "MessageBoxForm"
                                               MessageBoxes.Add(form.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form))
                                           Case "ThreadExceptionDialog" ' an unhandled exception fails the test, not hangs it
                                               MessageBoxes.Add(form.Text)
                                           Case Else
                                               Continue For
                                       End Select
                                       form.Close()
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>The Logger32 stand-in's window, late bound.</summary>
    Public Function Logger32() As Object
        FindWindow(Nothing, "Logger32") ' the first call into user32 loads the stand-in
        Return Application.OpenForms("Logger32")
    End Function

    ''' <summary>Logger32 writes the record into the program's box, as its Send button does.</summary>
    Public Sub Send(record As String)
        Logger32().Record.Text = record
        Logger32().SendButton.PerformClick()
        Application.DoEvents()
    End Sub

    Public ReadOnly Data As String = Path.Combine(Path.GetDirectoryName(GetType(Ui).Assembly.Location), "data")

    ''' <summary>
    ''' Starts the program as its own start does, runs the body once the main form is up, and
    ''' then closes the main form as Exit does. The logbook and the two eQSL toggles are set in
    ''' the settings before the start.
    ''' </summary>
    Public Sub RunProgram(body As Action(Of frmMain), Optional logbook As String = "logbook.adi", Optional eQSLCheck As Boolean = False)
        MessageBoxes.Clear()
        Connected = False
        Logger32TextBoxhWnd = IntPtr.Zero
        Program.Settings.adifFile = Path.Combine(Data, logbook)
        Program.Settings.EnableeQSLCheck = eQSLCheck
        Program.Settings.EnableAutoDownload = False
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim main = Program.Forms.frmMain
        AddHandler main.Shown, Sub()
                                   Try
                                       WaitFor(Function() Connected AndAlso Logger32TextBoxhWnd <> IntPtr.Zero, 1000)
                                       body(main)
                                   Catch ex As Exception
                                       failure = ExceptionDispatchInfo.Capture(ex)
                                   End Try
                                   If Not main.IsDisposed Then main.ExitToolStripMenuItem.PerformClick()
                               End Sub
        Program.Application.Run(New String() {})
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ' Answers the next file dialog with the file once the dialog shows (the first one of a
    ' process can pump messages while it is built), as a user types its folder and presses Open,
    ' then its name and Open: a dialog that opens in Mono's Desktop, as it does when the folder
    ' it saved last is gone, takes no full path of a file.
    Public Sub Answer(dialog As FileDialog, file As String)
        Dim timer As New Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
        AddHandler timer.Tick, Sub()
                                   Dim field = Function(name As String) GetType(FileDialog).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)
                                   If Not field("form").Visible Then Return
                                   timer.Dispose()
                                   For Each typed In {Path.GetDirectoryName(file), Path.GetFileName(file)}
                                       field("fileNameComboBox").Text = typed
                                       field("openSaveButton").PerformClick()
                                   Next
                               End Sub
    End Sub

End Module
