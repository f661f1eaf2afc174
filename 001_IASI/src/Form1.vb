Public Class Form1
    ''' <summary>
    ''' Incremented once per Timer1 tick. The spinner handlers compare it with timeSpin and
    ''' timeSpinB, so it works as a clock that limits how often spinner values are sent.
    ''' </summary>
    Public t1 As Integer
    Public t2 As Integer
    ''' <summary>
    ''' Collects every chunk read from port1 by port1_DataReceived. Data can arrive across several
    ''' events, so it keeps growing until a handler such as cmdInv_Click, cmdNon_Click or
    ''' cmdSteps_Click sets it back to "" before sending a command.
    ''' </summary>
    Public textIn As String
    ''' <summary>
    ''' Value of t1 when spnA, and when spnB, last sent its value.
    ''' </summary>
    Public timeSpin As Integer
    Public timeSpinB As Integer

    ''' <summary>
    ''' Runs once when the form opens. It fills the port list, starts Timer1, and loads the speed
    ''' and system-command lists. The command list must be loaded in this order, because other
    ''' handlers select commands by their index.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Turns off the check that throws when a control is used from a thread other than the one
        ' that created it. port1_DataReceived runs on such a thread, but it only touches textIn.
        Control.CheckForIllegalCrossThreadCalls = False
        Populate_Ports()
        ' Timer1 is enabled before its 10 ms interval is set. The first tick still comes at the
        ' new interval.
        Timer1.Enabled = True
        Timer1.Interval = 10
        ' t1 and timeSpin both start at 0, and timeSpinB is 0 by default. A spinner change made
        ' before Timer1's first tick is therefore not sent.
        t1 = 0
        timeSpin = 0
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
        ' The items are zero-based, so index 10 is "38400". Counting: 110 is 0, 300 is 1, and so
        ' on up to 38400 at 10. That makes 38400 the default speed.
        cboSpeed.SelectedIndex = 10

        ' cboSystem_SelectedIndexChanged and cmdDoIt_Click both switch on SelectedIndex, not on
        ' the text. Inserting, removing or reordering an entry here shifts every Case in both
        ' methods. Note that V is at index 10, T at 11, Z at 12 and D at 13, which is not letter
        ' order.
        cboSystem.Items.Add("A-Set Address")
        cboSystem.Items.Add("B-Write to EEPROM as Text")
        cboSystem.Items.Add("C-Turn off ACK")
        cboSystem.Items.Add("E-Turn off Error Reporting")
        cboSystem.Items.Add("F Factory Reset")
        cboSystem.Items.Add("G-Read EEPROM")
        cboSystem.Items.Add("M-Run Macro at start up")
        cboSystem.Items.Add("N-Switch to non-invert")
        cboSystem.Items.Add("P-Print contents of EEPROM")
        cboSystem.Items.Add("R-Reset")
        cboSystem.Items.Add("V-Version")
        cboSystem.Items.Add("T-Test Macro")
        cboSystem.Items.Add("Z-Create Macro")
        cboSystem.Items.Add("D-Delay")
        
    End Sub
    ''' <summary>
    ''' Toggles port1. The button text shows the state the port is now in, not the action the next
    ''' click will take. Closing the port disables both panels, so no device command can be clicked
    ''' while it is closed.
    ''' </summary>
    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        If port1.IsOpen Then
            cmdOpen.Text = "Closed"
            cmdOpen.BackColor = Color.LightGray
            port1.Close()
            panSystem.Enabled = False
            panDevice.Enabled = False
        Else

            ' Both combos need a selection: with none, SelectedIndex is -1, so this asks for one.
            ' The speed string is converted to Integer here.
            If cboPort.SelectedIndex < 0 Or cboSpeed.SelectedIndex < 0 Then MsgBox("Choose a port and a speed first") : Exit Sub
            port1.BaudRate = cboSpeed.Items(cboSpeed.SelectedIndex)
            ' Both values come from the current combo selections. A port name picked before the
            ' last refresh of the list is not kept, because Populate_Ports clears the items.
            port1.PortName = cboPort.Items(cboPort.SelectedIndex)
            ' A port in use or unplugged fails to open. That is shown, and the panels stay disabled
            ' and the button still says Closed.
            Try
                port1.Open()
            Catch ex As Exception
                MsgBox("Cannot open " & port1.PortName & ": " & ex.Message) : Exit Sub
            End Try

            ' Reached only when Open did not throw. The green "Open" label and the enabled panels
            ' therefore always mean port1.IsOpen is true.
            cmdOpen.Text = "Open"
            cmdOpen.BackColor = Color.LightGreen
            panSystem.Enabled = True
            panDevice.Enabled = True
            ' Setting the spinners raises ValueChanged, so opening the port can send "wa 100" and
            ' "wb 100".
            spnA.Value = 100
            spnB.Value = 100
        End If
    End Sub
    ''' <summary>
    ''' Replaces cboPort's items with the names SerialPort.GetPortNames reports and echoes each name
    ''' to the console. Clearing the items also clears the selection, so cmdOpen_Click asks for a
    ''' port again after a refresh.
    ''' </summary>
    Private Sub Populate_Ports()
        Dim sPortNames As String() = System.IO.Ports.SerialPort.GetPortNames()
        cboPort.Items.Clear()
        For Each sPortName As String In sPortNames
            cboPort.Items.Add(sPortName)
            Console.WriteLine(sPortName)
        Next
    End Sub
    Private Sub Label1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.MouseHover
        ' Label1 serves as the refresh control: hovering shows this hint, and clicking it calls
        ' Populate_Ports.
        ToolTip.SetToolTip(Label1, "Click to refresh port list")
    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Populate_Ports()
    End Sub
    ''' <summary>
    ''' t has no declared type, so it is Object, and the Write overload is chosen at run time. Every
    ''' write is ended with a carriage return.
    ''' </summary>
    Public Sub Sout(ByVal t)
        port1.Write(t)
        port1.Write(vbCr)
        
    End Sub
    Private Sub port1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles port1.DataReceived
        ' ReadExisting returns whatever is buffered right now, which may be part of a reply.
        ' Appending keeps the pieces in arrival order. e is not used, which lets Timer1_Tick call
        ' this with Nothing.
        textIn = textIn & port1.ReadExisting
    End Sub
    Private Sub cmdInv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInv.Click
        ' textIn is cleared first, so only what arrives from now on is shown. Whatever has arrived
        ' by the time Connect returns is put in txtInv; bytes that come later stay in textIn until
        ' it is cleared again.
        textIn = ""
        txtInv.Text = "Wait..."
        IASI.Connect(1)

        txtInv.Text = textIn
    End Sub
    Private Sub cmdNon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNon.Click
        textIn = ""
        txtNon.Text = "Wait..."
        ' Same as cmdInv_Click, but passes 0 to IASI.Connect and shows the result in txtNon.
        IASI.Connect(0)
        
        txtNon.Text = textIn
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick makes t1 differ from timeSpin and timeSpinB, which lets the next spinner
        ' change be sent.
        t1 = t1 + 1
        ' Mono never raises DataReceived, so the received bytes are collected here instead.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso port1.IsOpen AndAlso port1.BytesToRead > 0 Then port1_DataReceived(port1, Nothing)
    End Sub

    Private Sub cboSystem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSystem.SelectedIndexChanged


        ' Sets the help text and the input boxes for the chosen command: txtA for an address or
        ' value, and txtC for text or a macro. txtB is disabled and cleared in every case. Each
        ' box's text is cleared when it is enabled.
        Select Case cboSystem.SelectedIndex
            Case 0
                editHelp.Text = ("Place new address 'a' tp 'z' in box provided")
                labA.Visible = True
                labA.Text = "< New Address"
                txtA.Enabled = True : txtA.Text = ""
                labB.Visible = False : labB.Text = ""
                txtB.Enabled = False : txtB.Text = ""
                labC.Visible = False : labC.Text = ""
                txtC.Enabled = False : txtC.Text = ""
            Case 1
                editHelp.Text = ("Place The starting address IN HEX and contents" & vbNewLine & "Avoid the first few bytes, starting at 10 is safe. Don't put the leading 0x Dont use quotations, these will be added")
                labA.Visible = True
                labA.Text = "< Start Address"
                txtA.Enabled = True : txtA.Text = ""
                labB.Visible = False : labB.Text = ""
                txtB.Enabled = False : txtB.Text = ""
                labC.Visible = True : labC.Text = "< Text"
                txtC.Enabled = True : txtC.Text = ""
            Case 2
                editHelp.Text = ("Turns off ACK, the > sent at each sucessful command if you do this then the rest of this VB will not work as it needs this to work")
                labA.Visible = False
                labA.Text = ""
                txtA.Enabled = False : txtA.Text = ""
                labB.Visible = False : labB.Text = ""
                txtB.Enabled = False : txtB.Text = ""
                labC.Visible = False : labC.Text = ""
                txtC.Enabled = False : txtC.Text = ""
            Case 3
                editHelp.Text = ("Turns off error reporting")
                labA.Visible = False
                labA.Text = ""
                txtA.Enabled = False : txtA.Text = ""
                labB.Visible = False : labB.Text = ""
                txtB.Enabled = False : txtB.Text = ""
                labC.Visible = False : labC.Text = ""
                txtC.Enabled = False : txtC.Text = ""
            Case 4
                editHelp.Text = ("**** This is not available for the BV4113" & vbNewLine & "This must be done in Hardware, see datasheet ")
                labA.Visible = False
                labA.Text = ""
                txtA.Enabled = False : txtA.Text = ""
                labB.Visible = False : labB.Text = ""
                txtB.Enabled = False : txtB.Text = ""
                labC.Visible = False : labC.Text = ""
                txtC.Enabled = False : txtC.Text = ""
            Case 5
                editHelp.Text = ("Reads the EEPROM at a given address, set address before pressing doit button. This will return 16 bytes")
                labA.Visible = True
                labA.Text = "< Start Adds"
                txtA.Enabled = True : txtA.Text = ""
                labB.Visible = False : labB.Text = ""
                txtB.Enabled = False : txtB.Text = ""
                labC.Visible = False : labC.Text = ""
                txtC.Enabled = False : txtC.Text = ""
            Case 6
                editHelp.Text = ("Press do it to invoke this, the effects will only be apparant when the device is reset, the macro should have been tested first")
                labA.Visible = False
                labA.Text = ""
                txtA.Enabled = False : txtA.Text = ""
                labB.Visible = False : labB.Text = ""
                txtB.Enabled = False : txtB.Text = ""
                labC.Visible = False : labC.Text = ""
                txtC.Enabled = False : txtC.Text = ""
            Case 7
                editHelp.Text = ("Switches o/p for this device to be non-inverted, it reverts back on reset, This may stop the scripts working until reset.")
                labA.Visible = False
                labA.Text = ""
                txtA.Enabled = False : txtA.Text = ""
                labB.Visible = False : labB.Text = ""
                txtB.Enabled = False : txtB.Text = ""
                labC.Visible = False : labC.Text = ""
                txtC.Enabled = False : txtC.Text = ""
            Case 8
                editHelp.Text = ("Prints the contents of the eeprom as text  This will only work in inverted mode, will print 0x10 bytes, enter the start address in HEX")
                labA.Visible = True
                labA.Text = "< Start Address"
                txtA.Enabled = True : txtA.Text = ""
                labB.Visible = False : labB.Text = ""
                txtB.Enabled = False : txtB.Text = ""
                labC.Visible = False : labC.Text = ""
                txtC.Enabled = False : txtC.Text = ""
            Case 9
                editHelp.Text = ("Device will reset, this may change the default address, so check")
                labA.Visible = False
                labA.Text = ""
                txtA.Enabled = False : txtA.Text = ""
                labB.Visible = False : labB.Text = ""
                txtB.Enabled = False : txtB.Text = ""
                labC.Visible = False : labC.Text = ""
                txtC.Enabled = False : txtC.Text = ""
            ' Unlike the other cases, this leaves txtA's text and labB and labC as the previous
            ' choice left them, and leaves txtB's label untouched. The help text ends in "Version
            ' is ", and cmdDoIt_Click appends the reply directly after it.
            Case 10
                editHelp.Text = ("Version is ")
                labA.Text = ""
                labA.Visible = False
                txtA.Enabled = False
                txtB.Enabled = False : txtB.Text = ""
                txtC.Enabled = False : txtC.Text = ""
            Case 11
                editHelp.Text = ("Press doit to test any stored macro")
                labA.Visible = False
                labA.Text = ""
                txtA.Enabled = False : txtA.Text = ""
                labB.Visible = False : labB.Text = ""
                txtB.Enabled = False : txtB.Text = ""
                labC.Visible = False : labC.Text = ""
                txtC.Enabled = False : txtC.Text = ""
            Case 12
                editHelp.Text = ("Create macro, check manual to see how string should be formed")
                labA.Visible = False
                labA.Text = ""
                txtA.Enabled = False : txtA.Text = ""
                labB.Visible = False : labB.Text = ""
                txtB.Enabled = False : txtB.Text = ""
                labC.Visible = True : labC.Text = "< Macro string"
                txtC.Enabled = True : txtC.Text = ""
            Case 13
                editHelp.Text = ("Enter delay value in DECIMAL 1-255")
                labA.Visible = True
                labA.Text = "< Delay"
                txtA.Enabled = True : txtA.Text = ""
                labB.Visible = False : labB.Text = ""
                txtB.Enabled = False : txtB.Text = ""
                labC.Visible = False : labC.Text = ""
                txtC.Enabled = False : txtC.Text = ""
        End Select
    End Sub
    ''' <summary>
    ''' Every command begins with the device address from txtAddress, followed by the command
    ''' letter. With nothing chosen, SelectedIndex is -1, no Case matches and nothing is sent.
    ''' </summary>
    Private Sub cmdDoIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDoIt.Click
        Dim result As String
        Dim startAddress As Integer
        Select Case cboSystem.SelectedIndex
            Case 0
                ' Sends the address followed by "L", then the set-address command. With address
                ' "a" and new address "b" this sends "aL" and then "aAb". Only a reply of exactly
                ' ">" counts as success.
                IASI.SendText((txtAddress.Text) & "L")
                result = IASI.SendText((txtAddress.Text) & "A" & txtA.Text)
                Debug.Print(txtAddress.Text & "A" & txtA.Text & "*" & result)
                If result <> ">" Then
                    editHelp.Text = ("Cant set address")
                    Exit Sub
                End If
                ' txtAddress changes only after success, so every later command goes to the new
                ' address. On failure the old address stays.
                txtAddress.Text = txtA.Text
                editHelp.Text = editHelp.Text & vbNewLine & "New address set, default address changed"

            Case 1
                ' txtA is sent exactly as typed, not parsed as hex as in cases 5 and 8. With
                ' address "a", start "10" and text "hi" this sends "aB10 'hi'". The quotes are
                ' added here, which is why the help text says not to type them.
                IASI.SendText((txtAddress.Text) & "B" & txtA.Text & " '" & txtC.Text & "'")
                editHelp.Text = editHelp.Text & vbNewLine & "'" & txtC.Text & "' written to EEPROM at 0x" & txtA.Text
            Case 2
                IASI.SendText((txtAddress.Text) & "C")
                editHelp.Text = editHelp.Text & vbNewLine & "ACK now off, reset to get it back on"
            Case 3
                IASI.SendText((txtAddress.Text) & "E")
                editHelp.Text = editHelp.Text & vbNewLine & "Error reporting now off, reset to get it back on"
            Case 4
                IASI.SendText((txtAddress.Text) & "U")
                ' Sent after the "U" command. txtAddress is then reset to "a" without checking any
                ' reply.
                IASI.SendText((txtAddress.Text) & "FYeS")
                txtAddress.Text = "a"
                editHelp.Text = editHelp.Text & vbNewLine & "Device set back to factory defaults"

            Case 5
                ' The start address is read as hex, and Val gives 0 for empty or non-hex text. With
                ' "1A" at address "a" this sends "aG 1A 10".
                If Len(txtA.Text) > 0 Then startAddress = Val("&H" & txtA.Text) Else startAddress = 0
                ' The trailing " 10" asks for hex 10, which is 16 bytes, matching the help text.
                ' Hex() writes the number back out in upper case.
                result = IASI.SendText((txtAddress.Text) & "G " & Hex(startAddress) & " 10")
                editHelp.Text = editHelp.Text & vbNewLine & "Values returned:" & result
            Case 6
                IASI.SendText((txtAddress.Text) & "M")
                editHelp.Text = editHelp.Text & vbNewLine & "Macro will now run at start up"
            Case 7
                IASI.SendText((txtAddress.Text) & "N")
                editHelp.Text = editHelp.Text & vbNewLine & "Output for this device is now non-inverted"
            Case 8
                ' Same parsing as case 5. For example, "ff" gives Val 255, and Hex turns that into
                ' "FF", so address "a" sends "aP FF 10".
                If Len(txtA.Text) > 0 Then startAddress = Val("&H" & txtA.Text) Else startAddress = 0
                result = IASI.SendText((txtAddress.Text) & "P " & Hex(startAddress) & " 10")
                editHelp.Text = editHelp.Text & vbNewLine & "Text returned:" & result
            Case 9
                IASI.SendText((txtAddress.Text) & "R")
                editHelp.Text = editHelp.Text & vbNewLine & "Device now reset, will need to select connect button again"
            Case 10
                result = IASI.SendText((txtAddress.Text) & "V")
                editHelp.Text = editHelp.Text & result
            Case 11
                IASI.SendText((txtAddress.Text) & "T")
                editHelp.Text = editHelp.Text & vbNewLine & "Command sent"
            Case 12
                ' The macro string is sent as typed with no checking. The delay in case 13 is also
                ' sent as typed text, which the help text asks to be decimal 1 to 255.
                IASI.SendText((txtAddress.Text) & "Z" & txtC.Text)
                editHelp.Text = editHelp.Text & vbNewLine & "Sent: " & txtAddress.Text & "Z" & txtC.Text
            Case 13
                IASI.SendText((txtAddress.Text) & "D" & txtA.Text)
                editHelp.Text = editHelp.Text & vbNewLine & "Command sent"
        End Select

    End Sub
    ''' <summary>
    ''' Sends speed, ramp, step mode and direction, in that order, from the current controls.
    ''' cmdSteps_Click and cmdContinuous_Click call it first so the device matches the form before a
    ''' run starts. The direction commands use SendText, while the others use SendText1.
    ''' </summary>
    Private Sub setAll()
        IASI.SendText1((txtAddress.Text) & "s" & txtSpeed.Text)
        IASI.SendText1((txtAddress.Text) & "u" & txtRamp.Text)
        If rdoFull.Checked = True Then
            IASI.SendText1((txtAddress.Text) & "hf")
        Else
            IASI.SendText1((txtAddress.Text) & "hh")

        End If
        If rdoForward.Checked = True Then
            IASI.SendText((txtAddress.Text) & "r0")
        Else
            IASI.SendText((txtAddress.Text) & "r1")
        End If
    End Sub
    ''' <summary>
    ''' Starts a move of txtSteps steps, then polls the remaining count until it reaches 0. The
    ''' progress bar counts down. For example, with 200 steps the bar starts full at 200, and
    ''' replies of 150, 80 and then 0 move it down and end the loop.
    ''' </summary>
    Private Sub cmdSteps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSteps.Click
        Dim stat As Integer
        setAll()
        textIn = ""
        ' textIn is cleared before the move command, so replies gathered from here on belong to
        ' this run.
        IASI.SendText1((txtAddress.Text) & "n" & txtSteps.Text)
        stat = 1
        ' Maximum is set before Value, because Value must lie between 0 and Maximum.
        progSteps.Maximum = Val(txtSteps.Text)
        progSteps.Value = Val(txtSteps.Text)

        ' stat is an Integer used as a condition, so any nonzero value keeps looping. Val gives 0
        ' for an empty or non-numeric reply, which also ends the loop. Each reply must stay within
        ' 0 to Maximum, because it is assigned to progSteps.Value.
        While (stat)
            IASI.wait(10)
            stat = Val(IASI.Getvalue(txtAddress.Text & "n"))
            progSteps.Value = stat
        End While
    End Sub

    
    Private Sub cmdContinuous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinuous.Click
        setAll()
        IASI.SendText((txtAddress.Text) & "c")
        ' In continuous mode there is no step count to show, so the bar is held full.
        ' cmdStop_Click sets it back to 0.
        progSteps.Value = progSteps.Maximum
    End Sub
    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
       
        IASI.SendText((txtAddress.Text) & "x")
        progSteps.Value = 0
    End Sub

    ''' <summary>
    ''' These handlers set both radio buttons by hand and send the new step mode at once. setAll
    ''' sends the same commands again before each run.
    ''' </summary>
    Private Sub rdoFull_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rdoFull.MouseClick
        rdoFull.Checked = True
        rdoHalf.Checked = False
        IASI.SendText1((txtAddress.Text) & "hf")
    End Sub

    Private Sub rdoHalf_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rdoHalf.MouseClick
        rdoFull.Checked = False
        rdoHalf.Checked = True
        IASI.SendText1((txtAddress.Text) & "hh")
    End Sub

    ''' <summary>
    ''' Direction 0 is sent for forward and 1 for back, the same codes setAll uses.
    ''' </summary>
    Private Sub rdoForward_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rdoForward.MouseClick
        rdoForward.Checked = True
        rdoBack.Checked = False
        IASI.SendText((txtAddress.Text) & "r0")
    End Sub

    Private Sub rdoBack_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rdoBack.MouseClick
        rdoForward.Checked = False
        rdoBack.Checked = True
        IASI.SendText((txtAddress.Text) & "r1")
    End Sub

    Private Sub editHelp_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles editHelp.MouseDoubleClick
        editHelp.Text = ""
    End Sub

    ''' <summary>
    ''' Motor A states map to "ma0" for off, "ma1" for forward and "ma2" for back. Each handler
    ''' checks exactly one of the three buttons.
    ''' </summary>
    Private Sub rdoOffA_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rdoOffA.MouseClick
        rdoOffA.Checked = True
        rdoForwardA.Checked = False
        rdoBackA.Checked = False
        IASI.SendText1((txtAddress.Text) & "ma0")
    End Sub

    Private Sub rdoForwardA_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rdoForwardA.MouseClick
        rdoOffA.Checked = False
        rdoForwardA.Checked = True
        rdoBackA.Checked = False
        IASI.SendText1((txtAddress.Text) & "ma1")
    End Sub

    Private Sub rdoBackA_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rdoBackA.MouseClick
        rdoOffA.Checked = False
        rdoForwardA.Checked = False
        rdoBackA.Checked = True
        IASI.SendText1((txtAddress.Text) & "ma2")
    End Sub

    Private Sub spnA_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spnA.ValueChanged
        ' A spinner value is sent only if Timer1 has ticked since the last send, so several
        ' changes within one tick send only the first. spnB keeps its own time in timeSpinB.
        If timeSpin <> t1 Then
            timeSpin = t1
            ' spnA.Value is a Decimal, and Str gives positive numbers a leading space, so 100
            ' becomes "wa 100". For the throttle, if the change comes at t1 = 57, timeSpin becomes
            ' 57, and a second change while t1 is still 57 is dropped.
            IASI.SendText1((txtAddress.Text) & "wa" & Str(spnA.Value))
        End If
    End Sub

    ''' <summary>
    ''' Checked enables the spinner before sending "wa-a". Unchecked sends "wa-d" before disabling
    ''' it. The spinner is usable only while this box is checked.
    ''' </summary>
    Private Sub chkPwmA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPwmA.CheckedChanged

        If chkPwmA.Checked = True Then
            spnA.Enabled = True

            IASI.SendText1((txtAddress.Text) & "wa-a")
        Else
            IASI.SendText1((txtAddress.Text) & "wa-d")
            spnA.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Motor B uses "mb0", "mb1" and "mb2" in the same way as motor A. Forward and back also send
    ''' "ea1", but off does not.
    ''' </summary>
    Private Sub rdoOffB_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rdoOffB.MouseClick
        rdoOffB.Checked = True
        rdoForwardB.Checked = False
        rdoBackB.Checked = False
        IASI.SendText1((txtAddress.Text) & "mb0")
    End Sub

    Private Sub rdoForwardB_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rdoForwardB.MouseClick
        rdoOffB.Checked = False
        rdoForwardB.Checked = True
        rdoBackB.Checked = False
        IASI.SendText1((txtAddress.Text) & "mb1")
        IASI.SendText1(txtAddress.Text & "ea1")
    End Sub

    Private Sub rdoBackB_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rdoBackB.MouseClick
        rdoOffB.Checked = False
        rdoForwardB.Checked = False
        rdoBackB.Checked = True

        IASI.SendText1((txtAddress.Text) & "mb2")
        IASI.SendText1(txtAddress.Text & "ea1")



    End Sub

    Private Sub spnB_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spnB.ValueChanged
        ' This uses the same throttle as spnA, with its own timeSpinB. A value skipped here is
        ' not sent until the spinner changes again.
        If timeSpinB <> t1 Then
            timeSpinB = t1
            ' Same format as spnA: Str(100) gives "wb 100".
            IASI.SendText1((txtAddress.Text) & "wb" & Str(spnB.Value))
        End If
    End Sub

    ''' <summary>
    ''' Works like chkPwmA_CheckedChanged, for channel B, using "wb-a" and "wb-d".
    ''' </summary>
    Private Sub chkPwmB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPwmB.CheckedChanged
        If chkPwmB.Checked = True Then
            spnB.Enabled = True
            IASI.SendText1((txtAddress.Text) & "wb-a")
        Else
            IASI.SendText1((txtAddress.Text) & "wb-d")
            spnB.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Makes pin A an input with "da-i", then disables chkA so it only mirrors the pin. A reply of
    ''' exactly "1" checks it; anything else unchecks it. Timer2_Tick treats a disabled chkA as
    ''' meaning "input".
    ''' </summary>
    Private Sub rdoIpA_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rdoIpA.MouseClick
        Dim r
        rdoIpA.Checked = True
        rdoOpA.Checked = False
        IASI.SendText1((txtAddress.Text) & "da-i")
        chkA.Enabled = False
        ' Setting chkA.Checked below raises chkA_CheckedChanged whenever the value actually
        ' changes, and that handler sends "da1" or "da0".
        r = IASI.Getvalue(txtAddress.Text & "da")
        If r = "1" Then
            chkA.Checked = True
        Else
            chkA.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Makes pin A an output with "da-o" and enables chkA. It then sends the box's current state,
    ''' so the pin level matches what the form shows.
    ''' </summary>
    Private Sub rdoOpA_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rdoOpA.MouseClick
        rdoIpA.Checked = False
        rdoOpA.Checked = True
        IASI.SendText1((txtAddress.Text) & "da-o")
        chkA.Enabled = True
        If chkA.Checked = True Then
            IASI.SendText1((txtAddress.Text) & "da1")
        Else
            IASI.SendText1((txtAddress.Text) & "da0")
        End If
    End Sub


    ''' <summary>
    ''' Sends the level for pin A on every change, whether the change came from a user click or from
    ''' code in rdoIpA_MouseClick or Timer2_Tick.
    ''' </summary>
    Private Sub chkA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkA.CheckedChanged
        If chkA.Checked = True Then
            
            IASI.SendText1((txtAddress.Text) & "da1")
        Else
            IASI.SendText1((txtAddress.Text) & "da0")
        End If
    End Sub

    ''' <summary>
    ''' Does for pin B what rdoIpA_MouseClick does for pin A, with "db-i" and "db". Changing
    ''' chkB.Checked here also raises chkB_CheckedChanged.
    ''' </summary>
    Private Sub rdoIpB_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rdoIpB.MouseClick
        Dim r
        rdoIpB.Checked = True
        rdoOpB.Checked = False
        IASI.SendText1((txtAddress.Text) & "db-i")
        chkB.Enabled = False
        r = IASI.Getvalue(txtAddress.Text & "db")
        If r = "1" Then
            chkB.Checked = True
        Else
            chkB.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Makes pin B an output with "db-o", enables chkB, and sends its current state as "db1" or
    ''' "db0".
    ''' </summary>
    Private Sub rdoOpB_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rdoOpB.MouseClick
        rdoIpB.Checked = False
        rdoOpB.Checked = True
        IASI.SendText1((txtAddress.Text) & "db-o")
        chkB.Enabled = True

        If chkB.Checked = True Then
            IASI.SendText1((txtAddress.Text) & "db1")
        Else
            IASI.SendText1((txtAddress.Text) & "db0")
        End If
    End Sub

    ''' <summary>
    ''' Sends the level for pin B on every change, including changes made by rdoIpB_MouseClick and
    ''' Timer2_Tick.
    ''' </summary>
    Private Sub chkB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkB.CheckedChanged
        If chkB.Checked = True Then
            IASI.SendText1((txtAddress.Text) & "db1")
        Else
            IASI.SendText1((txtAddress.Text) & "db0")
        End If
    End Sub

    ''' <summary>
    ''' Polls the device only while chkMon is checked. Each tick reads the "v" value into txtAtoD,
    ''' and refreshes each pin check box only while that box is disabled, meaning its pin is set as
    ''' an input.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim r
        If chkMon.Checked Then
            txtAtoD.Text = IASI.Getvalue(txtAddress.Text & "v")
            If Not chkA.Enabled Then
                r = IASI.Getvalue(txtAddress.Text & "da")
                ' Only an exact "1" counts as high; anything else, including an empty reply,
                ' unchecks chkA.
                If r = "1" Then
                    chkA.Checked = True
                Else
                    chkA.Checked = False
                End If
            End If

            ' Pin B uses the same disabled-box test and the same "1" rule as pin A above.
            If Not chkB.Enabled Then
                r = IASI.Getvalue(txtAddress.Text & "db")
                If r = "1" Then
                    chkB.Checked = True
                Else
                    chkB.Checked = False
                End If
            End If
        End If

    End Sub
End Class
