' A serial-port console form: on load it lists the machine's ports, fills the speed list and
' starts a 10 ms timer. The open button toggles port1 with the chosen port and speed, and
' panSystem is enabled only while the port is open. Text to send goes through i2c.SendText, and
' its reply is appended to editHelp. Incoming data accumulates in textIn from the DataReceived
' handler, or from the timer under Mono.
Imports System
Imports System.IO.Ports

Partial Public Class i2c_form

    Public t1 As Integer
    Public textIn As String

    Private Sub i2c_form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Turned off so controls can be touched from the serial port's event thread without an
        ' exception.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False

        're-populate port names
        Call Populate_Ports()
        Timer1.Enabled = True
        ' At 10 ms a tick, t1 rises by about 100 per second.
        Timer1.Interval = 10
        t1 = 0

        cboSpeed.Items.Add("110")
        cboSpeed.Items.Add("300")
        cboSpeed.Items.Add("600")
        cboSpeed.Items.Add("1200")
        cboSpeed.Items.Add("2400")
        cboSpeed.Items.Add("4800")
        cboSpeed.Items.Add("9600")
        cboSpeed.Items.Add("14400")
        cboSpeed.Items.Add("19200")
        cboSpeed.Items.Add("28800")
        cboSpeed.Items.Add("38400")
        cboSpeed.Items.Add("56000")
        cboSpeed.Items.Add("57600")
        cboSpeed.Items.Add("115200")
        cboSpeed.Items.Add("128000")
        cboSpeed.Items.Add("256000")
        ' Index 10 is the eleventh entry, so the default speed is 38400.
        cboSpeed.SelectedIndex = 10

    End Sub
    '
    Private Sub cmdOpen_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles cmdOpen.Click
        ' The caption shows the state after the click, and closing disables panSystem so its
        ' controls cannot be used without an open port.
        If (port1.IsOpen() = True) Then
            cmdOpen.Text = "Closed"
            cmdOpen.BackColor = Color.LightGray
            port1.Close()
            panSystem.Enabled = False
        Else
            ' The combo items are strings, so the baud rate relies on implicit conversion to
            ' Integer.
            ' A port must be selected first: with none, SelectedIndex is -1, so this asks for one.
            If cboPort.SelectedIndex < 0 Or cboSpeed.SelectedIndex < 0 Then MsgBox("Choose a port and a speed first") : Exit Sub
            port1.BaudRate = cboSpeed.Items(cboSpeed.SelectedIndex)
            port1.PortName = cboPort.Items(cboPort.SelectedIndex)
            ' A port in use or unplugged fails to open; that is shown and the port stays closed.
            Try
                port1.Open()
            Catch ex As Exception
                MsgBox("Cannot open " & port1.PortName & ": " & ex.Message) : Exit Sub
            End Try

            cmdOpen.Text = "Open"
            cmdOpen.BackColor = Color.LightGreen
            panSystem.Enabled = True
        End If
    End Sub
    '
    Private Sub Populate_Ports()
        Dim ports As String
        Dim portNames As String()
        portNames = System.IO.Ports.SerialPort.GetPortNames()
        ' Cleared first so a refresh does not duplicate names; with no ports the list stays empty
        ' and opening is refused.
        cboPort.Items.Clear()
        'process each name on the array.
        For Each ports In portNames
            cboPort.Items.Add(ports) ' add to combobox
            Console.WriteLine(ports)
        Next
    End Sub
    '
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Call Populate_Ports()
    End Sub
    '
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
    Dim ans as string
    ans =  i2c.SendText(txtSend.Text)
        ' Each reply goes on its own line below the earlier text.
        editHelp.Text = editHelp.Text & vbCrLf & ans
    End Sub
    '
    Sub Sout(ByVal t)
        ' Each value is followed by a carriage return as its terminator.
        port1.Write(t)
        port1.Write(vbCr)
    End Sub
    Private Sub port1_DataReceived(sender As Object, e As System.IO.Ports.SerialDataReceivedEventArgs) Handles port1.DataReceived
        ' ReadExisting returns only what is already buffered, so one message may arrive over
        ' several calls; textIn keeps growing and is never cleared here.
        textIn = textIn + port1.ReadExisting()
    End Sub
    '
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        t1 += 1
        ' Mono never raises DataReceived, so the received bytes are collected here instead.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso port1.IsOpen AndAlso port1.BytesToRead > 0 Then port1_DataReceived(port1, Nothing)
    End Sub

    Private Sub Label1_MouseHover(sender As System.Object, e As System.EventArgs) Handles Label1.MouseHover
        ToolTip.SetToolTip(Label1, "Click to refresh port list")
    End Sub
End Class
