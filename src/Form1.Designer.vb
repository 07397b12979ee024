<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.rs232 = New System.IO.Ports.SerialPort(Me.components)
        Me.Open = New System.Windows.Forms.Button
        Me.Send = New System.Windows.Forms.Button
        Me.Close = New System.Windows.Forms.Button
        Me.RxData = New System.Windows.Forms.TextBox
        Me.lstDataToSend = New System.Windows.Forms.ListBox
        Me.tmr = New System.Windows.Forms.Timer(Me.components)
        Me.chkEnableAutoRefresh = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblRx = New System.Windows.Forms.Label
        Me.lblTx = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'rs232
        '
        Me.rs232.PortName = "COM11"
        '
        'Open
        '
        Me.Open.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Open.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Open.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Open.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Open.Location = New System.Drawing.Point(408, 211)
        Me.Open.Name = "Open"
        Me.Open.Size = New System.Drawing.Size(94, 27)
        Me.Open.TabIndex = 0
        Me.Open.Text = "Open Comm"
        Me.Open.UseVisualStyleBackColor = True
        '
        'Send
        '
        Me.Send.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Send.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Send.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Send.Location = New System.Drawing.Point(508, 211)
        Me.Send.Name = "Send"
        Me.Send.Size = New System.Drawing.Size(94, 27)
        Me.Send.TabIndex = 1
        Me.Send.Text = "Send Cmd"
        Me.Send.UseVisualStyleBackColor = True
        '
        'Close
        '
        Me.Close.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Close.Location = New System.Drawing.Point(611, 211)
        Me.Close.Name = "Close"
        Me.Close.Size = New System.Drawing.Size(94, 27)
        Me.Close.TabIndex = 2
        Me.Close.Text = "Close Comm"
        Me.Close.UseVisualStyleBackColor = True
        '
        'RxData
        '
        Me.RxData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RxData.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RxData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RxData.HideSelection = False
        Me.RxData.Location = New System.Drawing.Point(245, 54)
        Me.RxData.Multiline = True
        Me.RxData.Name = "RxData"
        Me.RxData.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.RxData.Size = New System.Drawing.Size(460, 151)
        Me.RxData.TabIndex = 3
        '
        'lstDataToSend
        '
        Me.lstDataToSend.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstDataToSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lstDataToSend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstDataToSend.FormattingEnabled = True
        Me.lstDataToSend.ItemHeight = 14
        Me.lstDataToSend.Items.AddRange(New Object() {"GET-GPS", "GET-TEMP", "GET-AM", "GET-SPEED", "GET-CAMSHOT", "SET-SPEED", "SET-SHUTDOWN-CPU", "SET-RETURN-HOMEBASE", "SET-STOP-MOTION", "SET-TURN-LEFT", "SET-TURN-RIGHT", "SET-BACKUP", "SET-FORWARD", "SET-CAM-PAN-LEFT", "SET-CAM-PAN-RIGHT"})
        Me.lstDataToSend.Location = New System.Drawing.Point(9, 54)
        Me.lstDataToSend.Name = "lstDataToSend"
        Me.lstDataToSend.Size = New System.Drawing.Size(230, 226)
        Me.lstDataToSend.TabIndex = 4
        '
        'tmr
        '
        Me.tmr.Enabled = False
        Me.tmr.Interval = 2000
        '
        'chkEnableAutoRefresh
        '
        Me.chkEnableAutoRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkEnableAutoRefresh.AutoSize = True
        Me.chkEnableAutoRefresh.Location = New System.Drawing.Point(245, 211)
        Me.chkEnableAutoRefresh.Name = "chkEnableAutoRefresh"
        Me.chkEnableAutoRefresh.Size = New System.Drawing.Size(110, 18)
        Me.chkEnableAutoRefresh.TabIndex = 5
        Me.chkEnableAutoRefresh.Text = "Auto Refresh"
        Me.chkEnableAutoRefresh.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(697, 19)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "ALIBE - Command Center @ Home Base"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(230, 19)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Command RQ and Override Palette"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(245, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(460, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "ALIBE Command Response Log"
        '
        'lblRx
        '
        Me.lblRx.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRx.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRx.Location = New System.Drawing.Point(391, 228)
        Me.lblRx.Name = "lblRx"
        Me.lblRx.Size = New System.Drawing.Size(10, 10)
        Me.lblRx.TabIndex = 7
        '
        'lblTx
        '
        Me.lblTx.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTx.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTx.Location = New System.Drawing.Point(391, 211)
        Me.lblTx.Name = "lblTx"
        Me.lblTx.Size = New System.Drawing.Size(10, 10)
        Me.lblTx.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(364, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 14)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Tx"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(364, 224)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 14)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Rx"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(713, 523)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblTx)
        Me.Controls.Add(Me.lblRx)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkEnableAutoRefresh)
        Me.Controls.Add(Me.lstDataToSend)
        Me.Controls.Add(Me.RxData)
        Me.Controls.Add(Me.Close)
        Me.Controls.Add(Me.Send)
        Me.Controls.Add(Me.Open)
        Me.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Form1"
        Me.Text = "ALIBE - Command Center @ Home Base"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rs232 As System.IO.Ports.SerialPort
    Friend WithEvents Open As System.Windows.Forms.Button
    Friend WithEvents Send As System.Windows.Forms.Button
    Friend WithEvents Close As System.Windows.Forms.Button
    Friend WithEvents RxData As System.Windows.Forms.TextBox
    Friend WithEvents lstDataToSend As System.Windows.Forms.ListBox
    Friend WithEvents tmr As System.Windows.Forms.Timer
    Friend WithEvents chkEnableAutoRefresh As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblRx As System.Windows.Forms.Label
    Friend WithEvents lblTx As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
