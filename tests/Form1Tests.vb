Imports System.Drawing
Imports System.Reflection
Imports System.Threading
Imports Control_Panel
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'Run by the README's test command, with the robot stand-in on COM11 in this output folder
Public Class Form1Tests

    'Form1 shown on this thread, which then handles its messages as the program's would
    Private Shared Function Shown() As Form1
        ' DoEvents lets the new form handle its pending load and paint messages, since nothing
        ' else pumps this test thread before the test touches its controls.
        Dim f As New Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Pumps this thread's messages every 10 ms until the condition holds or 5 seconds pass; on
    ''' timeout it returns silently, so the caller's next assertion reports the failure.
    ''' </summary>
    Private Shared Sub PumpUntil(ByVal done As Func(Of Boolean))
        Dim limit As Date = Date.Now.AddSeconds(5)
        While Not done() AndAlso Date.Now < limit
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    'The robot's answer to what was sent, read directly where no DataReceived is raised
    Private Shared Function Reply(ByVal f As Form1) As String
        ' ReadTo blocks until "~" arrives and returns the text before it; the 5000 ms timeout
        ' makes a missing reply throw instead of hanging the run.
        f.rs232.ReadTimeout = 5000
        Return f.rs232.ReadTo("~")
    End Function

    <Fact>
    Public Sub StartOpensForm1WithThePaletteAndGetGpsSelected()
        ' Runs the program's own entry point on a separate STA thread, so that thread owns the
        ' form and this one must reach it through Invoke.
        Dim app As New Thread(Sub() GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
        app.SetApartmentState(ApartmentState.STA)
        app.Start()
        Dim main As Form1 = Nothing
        ' If no Form1 appears within 5 seconds, main stays Nothing and the Invoke below throws.
        PumpUntil(Function()
                      main = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                      Return main IsNot Nothing
                  End Function)
        Dim items As Integer, selected As String = Nothing
        ' Reads the list and closes the form on the form's own thread; Join then checks that this
        ' ends the app thread within 5 seconds.
        main.Invoke(Sub()
                        items = main.lstDataToSend.Items.Count
                        selected = CStr(main.lstDataToSend.SelectedItem)
                        ' The cast is needed because Form1 has a member named Close, a button,
                        ' which hides the form's Close method.
                        CType(main, Form).Close()
                    End Sub)
        Assert.True(app.Join(5000))
        Assert.Equal("ALIBE - Command Center @ Home Base", main.Text)
        Assert.Equal(15, items)
        Assert.Equal("GET-GPS", selected)
    End Sub

    <Fact>
    Public Sub OpenCommOpensCom11()
        Using f As Form1 = Shown()
            ' PerformClick runs the Click handler synchronously, so the port state can be checked
            ' right after.
            f.Open.PerformClick()
            Assert.True(f.rs232.IsOpen)
            Assert.False(f.tmr.Enabled) 'Auto Refresh unticked: nothing is sent unasked
        End Using
    End Sub

    <Fact>
    Public Sub OpenCommWithoutCom11ShowsTheFailureAndLeavesThePortClosed()
        Dim message As String = Nothing
        Dim here As String = Environment.CurrentDirectory
        ' The modal message box keeps this thread's messages flowing, so the timer can read its
        ' private text field and close it, letting PerformClick return.
        Using f As Form1 = Shown(), closer As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler closer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms
                        If box.GetType().Name = "MessageBoxForm" Then
                            message = CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
                            closer.Stop()
                            box.Close()
                            Exit For
                        End If
                    Next
                End Sub
            closer.Start()
            Environment.CurrentDirectory = ".." 'no COM11 there
            f.Open.PerformClick()
            ' Restored at once so later tests find COM11 again.
            Environment.CurrentDirectory = here
            Assert.Equal("Communication Port Open Failed", message)
            Assert.False(f.rs232.IsOpen)
        End Using
    End Sub

    <Fact>
    Public Sub SendCmdWritesTheSelectedCommandEndedByLf()
        Using f As Form1 = Shown()
            f.Open.PerformClick()
            f.lstDataToSend.SelectedItem = "GET-TEMP"
            f.Send.PerformClick()
            ' A GreenYellow lblTx marks that a command was written; the Close test checks for the
            ' opposite.
            Assert.Equal(Color.GreenYellow, f.lblTx.BackColor)
            Assert.Equal("GET-TEMP OK", Reply(f))
        End Using
    End Sub

    <Fact>
    Public Sub CloseCommClosesThePortAndSendCmdThenWritesNothing()
        Using f As Form1 = Shown()
            f.Open.PerformClick()
            ' Close here is the button, not the form.
            f.Close.PerformClick()
            Assert.False(f.rs232.IsOpen)
            f.Send.PerformClick()
            Assert.NotEqual(Color.GreenYellow, f.lblTx.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub AutoRefreshOpensThePortAndItsTimerSendsUntilUnticked()
        Using f As Form1 = Shown()
            ' Nothing is sent by hand here, so the GET-GPS reply can only come from the timer
            ' writing the default selection.
            f.chkEnableAutoRefresh.Checked = True
            Assert.True(f.rs232.IsOpen)
            PumpUntil(Function() f.rs232.BytesToRead > 0)
            Assert.Equal("GET-GPS OK", Reply(f))
            f.chkEnableAutoRefresh.Checked = False
            Assert.False(f.tmr.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RepliesStandInTheLogEachOnItsOwnLine()
        Using f As Form1 = Shown()
            Control.CheckForIllegalCrossThreadCalls = True 'as on Windows under a debugger
            ' Watch raises DataReceived on its own thread; with cross-thread checks on, a handler
            ' that touched controls from that thread would fail instead of passing.
            SerialEvents.Watch(f.rs232)
            f.Open.PerformClick()
            f.Send.PerformClick()
            ' Waiting for the first reply before sending the second keeps the two replies separate
            ' and in order.
            PumpUntil(Function() f.RxData.Text <> "")
            f.lstDataToSend.SelectedItem = "GET-TEMP"
            f.Send.PerformClick()
            PumpUntil(Function() f.RxData.Text.Contains("GET-TEMP OK"))
            Assert.StartsWith("GET-GPS OK" & vbCrLf & "GET-TEMP OK" & vbCrLf, f.RxData.Text)
            ' The caret must sit at the end of the log.
            Assert.Equal(f.RxData.TextLength, f.RxData.SelectionStart)
            ' The flag is shared by the whole process, so it is reset before the next test runs.
            Control.CheckForIllegalCrossThreadCalls = False
        End Using
    End Sub

End Class
