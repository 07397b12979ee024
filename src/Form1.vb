Imports System.IO.Ports

Public Class Form1

    Delegate Sub SetTextCallback(ByVal [text] As String) 'Added to prevent threading errors during receiveing of data

    Private sData As String = "" 'To hold Received data

    'Form Load Event
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'On form load set the first items to be highlighted
        lstDataToSend.SelectedIndex = 0 'From the list box selecting the Start transmitter item whuch is the 1st in the list
    End Sub

    'Recieved Data Event
    Private Sub rs232_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles rs232.DataReceived
        'set theh color on the RX indicator to Yellow Since we are receiving at this point
        Me.BeginInvoke(Sub() lblRx.BackColor = System.Drawing.Color.Yellow)
        Me.BeginInvoke(Sub() lblTx.BackColor = System.Drawing.Color.Gray)

        'Read data in buffer
        sData = rs232.ReadTo("~") + vbCrLf 'This is the ending delimter for the data that is coming in. '~' is a valid character for this.

        ' ReadTo blocks until a "~" arrives and drops it from the result, so vbCrLf is added to
        ' put each reply on its own log line.
        SetText(sData) 'Call application defined sub which will write received data via thread safe means
        sData = ""
        'set the color on the RX indicator to Gray Since we are finished receive at this point
        Me.BeginInvoke(Sub() lblRx.BackColor = System.Drawing.Color.Gray)
        Me.BeginInvoke(Sub() lblTx.BackColor = System.Drawing.Color.Gray)
    End Sub

    Private Sub Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Open.Click
        'Try to open the specific port first 
        If (rs232.IsOpen = False) Then
            Try
                'Open Serial Communication
                rs232.Open()
            Catch ex As Exception
                MessageBox.Show("Communication Port Open Failed")
            End Try
        End If
    End Sub

    Private Sub Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close.Click
        'Check if the port is open
        If (rs232.IsOpen = True) Then
            'Close the communication port.
            rs232.Close()
        End If
    End Sub

    'Send Command Event
    Private Sub Send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Send.Click
        'Only try to send if we have an open communicaiton port
        If (rs232.IsOpen = True) Then
            lblTx.BackColor = System.Drawing.Color.GreenYellow
            lblRx.BackColor = System.Drawing.Color.Gray

            'Send the data from the selected entry of the list box minus the carriage return line frmed.
            rs232.Write(lstDataToSend.SelectedItem.ToString.ToUpper + vbLf) 'Needs a delimiter to show end of data to be sent

            lblRx.BackColor = System.Drawing.Color.Gray
            lblTx.BackColor = System.Drawing.Color.GreenYellow
        End If
    End Sub

    Private Sub SetText(ByVal [text] As String)
        ' InvokeRequired required compares the Thread ID of the
        ' calling thread to the Thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Me.RxData.InvokeRequired Then
            ' The delegate matches SetText's signature, so the call comes back here on the UI
            ' thread, where InvokeRequired is False.
            Dim d As New SetTextCallback(AddressOf SetText)
            ' BeginInvoke returns at once, so the receive thread never waits on a UI thread that
            ' may itself be waiting in rs232.Close for the receive thread.
            Me.BeginInvoke(d, New Object() {[text]})
        Else
            Me.RxData.Text = (Me.RxData.Text & [text])
            ' Moving the selection to the end lets ScrollToCaret keep the newest reply in view.
            Me.RxData.Select(RxData.TextLength, 1)
            Me.RxData.ScrollToCaret()
        End If
    End Sub

    Private Sub rs232_PinChanged(ByVal sender As Object, ByVal e As System.IO.Ports.SerialPinChangedEventArgs) Handles rs232.PinChanged
    End Sub

    Private Sub chkEnableAutoRefresh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableAutoRefresh.CheckedChanged
        'If the requested to enable it should send a query immediately so we see what is what
        If (rs232.IsOpen = False) Then
            ' If opening fails, only a message box shows, and the timer still follows the
            ' checkbox.
            Open_Click(Me, Nothing)
        End If
        tmr.Enabled = chkEnableAutoRefresh.Checked
    End Sub

    Private Sub tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr.Tick
        'Prevent simultaneous call
        tmr.Enabled = False
        ' Send_Click uses neither argument, and it writes only when the port is open, so ticks
        ' before Open send nothing.
        Send_Click(Me, Nothing)
        ' Re-enabling restarts the 2000 ms interval from the end of this send.
        tmr.Enabled = True
    End Sub

End Class
