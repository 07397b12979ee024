' Plain stand-in for the .NET Framework's serial event thread, which Mono 6.8 lacks: its
' SerialPort never raises DataReceived. This starts Control Panel through the program's own
' entry point and, while the main form's rs232 is open and bytes wait, raises DataReceived
' from a background thread of its own, as Windows does. It reads and writes nothing itself.
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading

Public Module SerialEvents

    <STAThread()> _
    Sub Main(ByVal args As String())
        AddHandler Application.Idle, AddressOf MainFormShown
        GetType(Control_Panel.Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {args})
    End Sub

    Private Sub MainFormShown(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler Application.Idle, AddressOf MainFormShown
        Watch(CType(Application.OpenForms(0), Control_Panel.Form1).rs232)
    End Sub

    'Raises port.DataReceived whenever the port is open and bytes wait, one event at a time
    Public Sub Watch(ByVal port As SerialPort)
        Dim raise As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {GetType(SerialDataReceivedEventArgs)}, Nothing)
        Dim chars As Object = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Object() {SerialData.Chars}, Nothing)
        Dim watcher As New Thread(
            Sub()
                Do
                    Try
                        If port.IsOpen AndAlso port.BytesToRead > 0 Then raise.Invoke(port, New Object() {chars})
                    Catch ex As InvalidOperationException 'closed between the two checks
                    End Try
                    Thread.Sleep(20)
                Loop
            End Sub)
        watcher.IsBackground = True
        watcher.Start()
    End Sub

End Module
