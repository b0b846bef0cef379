Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices

''' <summary>
''' Runs every test on one thread that owns all the forms, as the program's own thread does, and
''' starts the program there through Program.Application.
''' </summary>
Public Module Ui

    Private ReadOnly work As New BlockingCollection(Of Action)()
    Private ReadOnly worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim thread As New Thread(Sub()
                                     StartCloser()
                                     For Each job In work.GetConsumingEnumerable()
                                         job()
                                     Next
                                 End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        Return thread
    End Function

    Public Sub OnUi(body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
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

    Public Sub Pump(milliseconds As Integer)
        WaitFor(Function() False, milliseconds)
    End Sub

    ''' <summary>The texts of the message boxes shown so far; each is closed when it shows.</summary>
    Public ReadOnly MessageBoxes As New List(Of String)

    ' A timer of the UI thread that records and closes each message box.
    Private Sub StartCloser()
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If form.GetType().Name = "MessageBoxForm" Then
                                           MessageBoxes.Add(form.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form))
                                           form.Close()
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>The Logger32 stand-in's window, late bound.</summary>
    Public Function Logger32() As Object
        Return Application.OpenForms("Logger32")
    End Function

    Public ReadOnly Data As String = Path.Combine(Path.GetDirectoryName(GetType(Ui).Assembly.Location), "data")

    ''' <summary>
    ''' Starts the program as its own start does, runs the body once the main form is up, and
    ''' then closes the main form as Exit does. The settings are set before the start.
    ''' </summary>
    Public Sub RunProgram(body As Action(Of frmMain), Optional logbook As String = "logbook.adi")
        MessageBoxes.Clear()
        Connected = False
        Logger32TextBoxhWnd = IntPtr.Zero
        Program.Settings.adifFile = If(logbook = "", "", Path.Combine(Data, logbook))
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

End Module
