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
        Me.components = New System.ComponentModel.Container()
        Me.port1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNon = New System.Windows.Forms.TextBox()
        Me.txtInv = New System.Windows.Forms.TextBox()
        Me.cmdNon = New System.Windows.Forms.Button()
        Me.cmdInv = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.cboPort = New System.Windows.Forms.ComboBox()
        Me.cboSpeed = New System.Windows.Forms.ComboBox()
        Me.panDevice = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtAtoD = New System.Windows.Forms.TextBox()
        Me.chkMon = New System.Windows.Forms.CheckBox()
        Me.chkB = New System.Windows.Forms.CheckBox()
        Me.rdoOpB = New System.Windows.Forms.RadioButton()
        Me.rdoIpB = New System.Windows.Forms.RadioButton()
        Me.chkA = New System.Windows.Forms.CheckBox()
        Me.rdoOpA = New System.Windows.Forms.RadioButton()
        Me.rdoIpA = New System.Windows.Forms.RadioButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkPwmB = New System.Windows.Forms.CheckBox()
        Me.rdoBackB = New System.Windows.Forms.RadioButton()
        Me.rdoForwardB = New System.Windows.Forms.RadioButton()
        Me.rdoOffB = New System.Windows.Forms.RadioButton()
        Me.spnB = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkPwmA = New System.Windows.Forms.CheckBox()
        Me.rdoBackA = New System.Windows.Forms.RadioButton()
        Me.rdoForwardA = New System.Windows.Forms.RadioButton()
        Me.rdoOffA = New System.Windows.Forms.RadioButton()
        Me.spnA = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtRamp = New System.Windows.Forms.TextBox()
        Me.rdoBack = New System.Windows.Forms.RadioButton()
        Me.rdoForward = New System.Windows.Forms.RadioButton()
        Me.rdoHalf = New System.Windows.Forms.RadioButton()
        Me.rdoFull = New System.Windows.Forms.RadioButton()
        Me.cmdStop = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSpeed = New System.Windows.Forms.TextBox()
        Me.cmdContinuous = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdSteps = New System.Windows.Forms.Button()
        Me.progSteps = New System.Windows.Forms.ProgressBar()
        Me.txtSteps = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.panSystem = New System.Windows.Forms.Panel()
        Me.txtC = New System.Windows.Forms.TextBox()
        Me.labC = New System.Windows.Forms.Label()
        Me.txtB = New System.Windows.Forms.TextBox()
        Me.labB = New System.Windows.Forms.Label()
        Me.labA = New System.Windows.Forms.Label()
        Me.txtA = New System.Windows.Forms.TextBox()
        Me.editHelp = New System.Windows.Forms.RichTextBox()
        Me.cmdDoIt = New System.Windows.Forms.Button()
        Me.cboSystem = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.panDevice.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.spnB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.spnA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.panSystem.SuspendLayout()
        Me.SuspendLayout()
        '
        'port1
        '
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGreen
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtNon)
        Me.Panel1.Controls.Add(Me.txtInv)
        Me.Panel1.Controls.Add(Me.cmdNon)
        Me.Panel1.Controls.Add(Me.cmdInv)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmdOpen)
        Me.Panel1.Controls.Add(Me.cboPort)
        Me.Panel1.Controls.Add(Me.cboSpeed)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(343, 129)
        Me.Panel1.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(207, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "IASI - Make COMM connection first"
        '
        'txtNon
        '
        Me.txtNon.Location = New System.Drawing.Point(116, 101)
        Me.txtNon.Name = "txtNon"
        Me.txtNon.Size = New System.Drawing.Size(216, 20)
        Me.txtNon.TabIndex = 10
        '
        'txtInv
        '
        Me.txtInv.Location = New System.Drawing.Point(116, 80)
        Me.txtInv.Name = "txtInv"
        Me.txtInv.Size = New System.Drawing.Size(216, 20)
        Me.txtInv.TabIndex = 9
        '
        'cmdNon
        '
        Me.cmdNon.Location = New System.Drawing.Point(6, 101)
        Me.cmdNon.Name = "cmdNon"
        Me.cmdNon.Size = New System.Drawing.Size(104, 23)
        Me.cmdNon.TabIndex = 8
        Me.cmdNon.Text = "Connect-Non-inv"
        Me.cmdNon.UseVisualStyleBackColor = True
        '
        'cmdInv
        '
        Me.cmdInv.Location = New System.Drawing.Point(6, 77)
        Me.cmdInv.Name = "cmdInv"
        Me.cmdInv.Size = New System.Drawing.Size(104, 23)
        Me.cmdInv.TabIndex = 7
        Me.cmdInv.Text = "Connect-Inv"
        Me.cmdInv.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(201, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Set port name, speed and then open port"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(214, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Speed"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label1.Location = New System.Drawing.Point(87, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Tag = ""
        Me.Label1.Text = "Port"
        '
        'cmdOpen
        '
        Me.cmdOpen.BackColor = System.Drawing.Color.Red
        Me.cmdOpen.Location = New System.Drawing.Point(6, 35)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(75, 23)
        Me.cmdOpen.TabIndex = 3
        Me.cmdOpen.Text = "Closed"
        Me.cmdOpen.UseVisualStyleBackColor = False
        '
        'cboPort
        '
        Me.cboPort.FormattingEnabled = True
        Me.cboPort.Location = New System.Drawing.Point(87, 37)
        Me.cboPort.Name = "cboPort"
        Me.cboPort.Size = New System.Drawing.Size(121, 21)
        Me.cboPort.TabIndex = 2
        Me.cboPort.Tag = ""
        '
        'cboSpeed
        '
        Me.cboSpeed.FormattingEnabled = True
        Me.cboSpeed.Location = New System.Drawing.Point(214, 37)
        Me.cboSpeed.Name = "cboSpeed"
        Me.cboSpeed.Size = New System.Drawing.Size(121, 21)
        Me.cboSpeed.TabIndex = 1
        '
        'panDevice
        '
        Me.panDevice.BackColor = System.Drawing.Color.LightCyan
        Me.panDevice.Controls.Add(Me.Panel5)
        Me.panDevice.Controls.Add(Me.Panel3)
        Me.panDevice.Controls.Add(Me.Panel2)
        Me.panDevice.Controls.Add(Me.Panel4)
        Me.panDevice.Controls.Add(Me.Label5)
        Me.panDevice.Enabled = False
        Me.panDevice.Location = New System.Drawing.Point(370, 12)
        Me.panDevice.Name = "panDevice"
        Me.panDevice.Size = New System.Drawing.Size(395, 358)
        Me.panDevice.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Gold
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.txtAtoD)
        Me.Panel5.Controls.Add(Me.chkMon)
        Me.Panel5.Controls.Add(Me.chkB)
        Me.Panel5.Controls.Add(Me.rdoOpB)
        Me.Panel5.Controls.Add(Me.rdoIpB)
        Me.Panel5.Controls.Add(Me.chkA)
        Me.Panel5.Controls.Add(Me.rdoOpA)
        Me.Panel5.Controls.Add(Me.rdoIpA)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Location = New System.Drawing.Point(9, 239)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(373, 91)
        Me.Panel5.TabIndex = 10
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(264, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 13)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "A/D"
        '
        'txtAtoD
        '
        Me.txtAtoD.Location = New System.Drawing.Point(265, 18)
        Me.txtAtoD.Name = "txtAtoD"
        Me.txtAtoD.Size = New System.Drawing.Size(60, 20)
        Me.txtAtoD.TabIndex = 9
        '
        'chkMon
        '
        Me.chkMon.AutoSize = True
        Me.chkMon.Location = New System.Drawing.Point(166, 18)
        Me.chkMon.Name = "chkMon"
        Me.chkMon.Size = New System.Drawing.Size(93, 17)
        Me.chkMon.TabIndex = 8
        Me.chkMon.Text = "Monitor Inputs"
        Me.chkMon.UseVisualStyleBackColor = True
        '
        'chkB
        '
        Me.chkB.AutoSize = True
        Me.chkB.Location = New System.Drawing.Point(46, 40)
        Me.chkB.Name = "chkB"
        Me.chkB.Size = New System.Drawing.Size(15, 14)
        Me.chkB.TabIndex = 7
        Me.chkB.UseVisualStyleBackColor = True
        '
        'rdoOpB
        '
        Me.rdoOpB.AutoCheck = False
        Me.rdoOpB.AutoSize = True
        Me.rdoOpB.Location = New System.Drawing.Point(104, 39)
        Me.rdoOpB.Name = "rdoOpB"
        Me.rdoOpB.Size = New System.Drawing.Size(42, 17)
        Me.rdoOpB.TabIndex = 6
        Me.rdoOpB.TabStop = True
        Me.rdoOpB.Text = "o/p"
        Me.rdoOpB.UseVisualStyleBackColor = True
        '
        'rdoIpB
        '
        Me.rdoIpB.AutoCheck = False
        Me.rdoIpB.AutoSize = True
        Me.rdoIpB.Location = New System.Drawing.Point(67, 39)
        Me.rdoIpB.Name = "rdoIpB"
        Me.rdoIpB.Size = New System.Drawing.Size(38, 17)
        Me.rdoIpB.TabIndex = 5
        Me.rdoIpB.TabStop = True
        Me.rdoIpB.Text = "i/p"
        Me.rdoIpB.UseVisualStyleBackColor = True
        '
        'chkA
        '
        Me.chkA.AutoSize = True
        Me.chkA.Location = New System.Drawing.Point(46, 17)
        Me.chkA.Name = "chkA"
        Me.chkA.Size = New System.Drawing.Size(15, 14)
        Me.chkA.TabIndex = 4
        Me.chkA.UseVisualStyleBackColor = True
        '
        'rdoOpA
        '
        Me.rdoOpA.AutoCheck = False
        Me.rdoOpA.AutoSize = True
        Me.rdoOpA.Location = New System.Drawing.Point(104, 16)
        Me.rdoOpA.Name = "rdoOpA"
        Me.rdoOpA.Size = New System.Drawing.Size(42, 17)
        Me.rdoOpA.TabIndex = 3
        Me.rdoOpA.TabStop = True
        Me.rdoOpA.Text = "o/p"
        Me.rdoOpA.UseVisualStyleBackColor = True
        '
        'rdoIpA
        '
        Me.rdoIpA.AutoCheck = False
        Me.rdoIpA.AutoSize = True
        Me.rdoIpA.Location = New System.Drawing.Point(67, 16)
        Me.rdoIpA.Name = "rdoIpA"
        Me.rdoIpA.Size = New System.Drawing.Size(38, 17)
        Me.rdoIpA.TabIndex = 2
        Me.rdoIpA.TabStop = True
        Me.rdoIpA.Text = "i/p"
        Me.rdoIpA.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(19, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Db"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(19, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Da"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSalmon
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.chkPwmB)
        Me.Panel3.Controls.Add(Me.rdoBackB)
        Me.Panel3.Controls.Add(Me.rdoForwardB)
        Me.Panel3.Controls.Add(Me.rdoOffB)
        Me.Panel3.Controls.Add(Me.spnB)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Location = New System.Drawing.Point(211, 132)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(171, 101)
        Me.Panel3.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(74, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "(enables CH A)"
        '
        'chkPwmB
        '
        Me.chkPwmB.AutoSize = True
        Me.chkPwmB.Location = New System.Drawing.Point(20, 51)
        Me.chkPwmB.Name = "chkPwmB"
        Me.chkPwmB.Size = New System.Drawing.Size(63, 17)
        Me.chkPwmB.TabIndex = 6
        Me.chkPwmB.Text = "PWM-B"
        Me.chkPwmB.UseVisualStyleBackColor = True
        '
        'rdoBackB
        '
        Me.rdoBackB.AutoCheck = False
        Me.rdoBackB.AutoSize = True
        Me.rdoBackB.Location = New System.Drawing.Point(102, 73)
        Me.rdoBackB.Name = "rdoBackB"
        Me.rdoBackB.Size = New System.Drawing.Size(50, 17)
        Me.rdoBackB.TabIndex = 5
        Me.rdoBackB.TabStop = True
        Me.rdoBackB.Text = "Back"
        Me.rdoBackB.UseVisualStyleBackColor = True
        '
        'rdoForwardB
        '
        Me.rdoForwardB.AutoCheck = False
        Me.rdoForwardB.AutoSize = True
        Me.rdoForwardB.Location = New System.Drawing.Point(102, 50)
        Me.rdoForwardB.Name = "rdoForwardB"
        Me.rdoForwardB.Size = New System.Drawing.Size(63, 17)
        Me.rdoForwardB.TabIndex = 4
        Me.rdoForwardB.TabStop = True
        Me.rdoForwardB.Text = "Forward"
        Me.rdoForwardB.UseVisualStyleBackColor = True
        '
        'rdoOffB
        '
        Me.rdoOffB.AutoCheck = False
        Me.rdoOffB.AutoSize = True
        Me.rdoOffB.Checked = True
        Me.rdoOffB.Location = New System.Drawing.Point(102, 29)
        Me.rdoOffB.Name = "rdoOffB"
        Me.rdoOffB.Size = New System.Drawing.Size(39, 17)
        Me.rdoOffB.TabIndex = 3
        Me.rdoOffB.TabStop = True
        Me.rdoOffB.Text = "Off"
        Me.rdoOffB.UseVisualStyleBackColor = True
        '
        'spnB
        '
        Me.spnB.Enabled = False
        Me.spnB.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.spnB.Location = New System.Drawing.Point(20, 24)
        Me.spnB.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.spnB.Name = "spnB"
        Me.spnB.Size = New System.Drawing.Size(50, 20)
        Me.spnB.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Channel B"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightSalmon
        Me.Panel2.Controls.Add(Me.chkPwmA)
        Me.Panel2.Controls.Add(Me.rdoBackA)
        Me.Panel2.Controls.Add(Me.rdoForwardA)
        Me.Panel2.Controls.Add(Me.rdoOffA)
        Me.Panel2.Controls.Add(Me.spnA)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Location = New System.Drawing.Point(9, 132)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(171, 101)
        Me.Panel2.TabIndex = 8
        '
        'chkPwmA
        '
        Me.chkPwmA.AutoSize = True
        Me.chkPwmA.Location = New System.Drawing.Point(20, 51)
        Me.chkPwmA.Name = "chkPwmA"
        Me.chkPwmA.Size = New System.Drawing.Size(63, 17)
        Me.chkPwmA.TabIndex = 6
        Me.chkPwmA.Text = "PWM-A"
        Me.chkPwmA.UseVisualStyleBackColor = True
        '
        'rdoBackA
        '
        Me.rdoBackA.AutoCheck = False
        Me.rdoBackA.AutoSize = True
        Me.rdoBackA.Location = New System.Drawing.Point(102, 73)
        Me.rdoBackA.Name = "rdoBackA"
        Me.rdoBackA.Size = New System.Drawing.Size(50, 17)
        Me.rdoBackA.TabIndex = 5
        Me.rdoBackA.TabStop = True
        Me.rdoBackA.Text = "Back"
        Me.rdoBackA.UseVisualStyleBackColor = True
        '
        'rdoForwardA
        '
        Me.rdoForwardA.AutoCheck = False
        Me.rdoForwardA.AutoSize = True
        Me.rdoForwardA.Location = New System.Drawing.Point(102, 50)
        Me.rdoForwardA.Name = "rdoForwardA"
        Me.rdoForwardA.Size = New System.Drawing.Size(63, 17)
        Me.rdoForwardA.TabIndex = 4
        Me.rdoForwardA.TabStop = True
        Me.rdoForwardA.Text = "Forward"
        Me.rdoForwardA.UseVisualStyleBackColor = True
        '
        'rdoOffA
        '
        Me.rdoOffA.AutoCheck = False
        Me.rdoOffA.AutoSize = True
        Me.rdoOffA.Checked = True
        Me.rdoOffA.Location = New System.Drawing.Point(102, 29)
        Me.rdoOffA.Name = "rdoOffA"
        Me.rdoOffA.Size = New System.Drawing.Size(39, 17)
        Me.rdoOffA.TabIndex = 3
        Me.rdoOffA.TabStop = True
        Me.rdoOffA.Text = "Off"
        Me.rdoOffA.UseVisualStyleBackColor = True
        '
        'spnA
        '
        Me.spnA.Enabled = False
        Me.spnA.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.spnA.Location = New System.Drawing.Point(20, 24)
        Me.spnA.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.spnA.Name = "spnA"
        Me.spnA.Size = New System.Drawing.Size(50, 20)
        Me.spnA.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Channel A"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Aqua
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.txtRamp)
        Me.Panel4.Controls.Add(Me.rdoBack)
        Me.Panel4.Controls.Add(Me.rdoForward)
        Me.Panel4.Controls.Add(Me.rdoHalf)
        Me.Panel4.Controls.Add(Me.rdoFull)
        Me.Panel4.Controls.Add(Me.cmdStop)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.txtSpeed)
        Me.Panel4.Controls.Add(Me.cmdContinuous)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.cmdSteps)
        Me.Panel4.Controls.Add(Me.progSteps)
        Me.Panel4.Controls.Add(Me.txtSteps)
        Me.Panel4.Location = New System.Drawing.Point(9, 26)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(373, 100)
        Me.Panel4.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(313, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Ramp 1-7"
        '
        'txtRamp
        '
        Me.txtRamp.Location = New System.Drawing.Point(316, 20)
        Me.txtRamp.Name = "txtRamp"
        Me.txtRamp.Size = New System.Drawing.Size(47, 20)
        Me.txtRamp.TabIndex = 16
        Me.txtRamp.Text = "3"
        '
        'rdoBack
        '
        Me.rdoBack.AutoCheck = False
        Me.rdoBack.AutoSize = True
        Me.rdoBack.Location = New System.Drawing.Point(241, 74)
        Me.rdoBack.Name = "rdoBack"
        Me.rdoBack.Size = New System.Drawing.Size(50, 17)
        Me.rdoBack.TabIndex = 15
        Me.rdoBack.Text = "Back"
        Me.rdoBack.UseVisualStyleBackColor = True
        '
        'rdoForward
        '
        Me.rdoForward.AutoCheck = False
        Me.rdoForward.AutoSize = True
        Me.rdoForward.Checked = True
        Me.rdoForward.Location = New System.Drawing.Point(238, 51)
        Me.rdoForward.Name = "rdoForward"
        Me.rdoForward.Size = New System.Drawing.Size(63, 17)
        Me.rdoForward.TabIndex = 14
        Me.rdoForward.TabStop = True
        Me.rdoForward.Text = "Forward"
        Me.rdoForward.UseVisualStyleBackColor = True
        '
        'rdoHalf
        '
        Me.rdoHalf.AutoCheck = False
        Me.rdoHalf.AutoSize = True
        Me.rdoHalf.Location = New System.Drawing.Point(166, 74)
        Me.rdoHalf.Name = "rdoHalf"
        Me.rdoHalf.Size = New System.Drawing.Size(69, 17)
        Me.rdoHalf.TabIndex = 13
        Me.rdoHalf.Text = "Half Step"
        Me.rdoHalf.UseVisualStyleBackColor = True
        '
        'rdoFull
        '
        Me.rdoFull.AutoCheck = False
        Me.rdoFull.AutoSize = True
        Me.rdoFull.Checked = True
        Me.rdoFull.Location = New System.Drawing.Point(166, 51)
        Me.rdoFull.Name = "rdoFull"
        Me.rdoFull.Size = New System.Drawing.Size(66, 17)
        Me.rdoFull.TabIndex = 12
        Me.rdoFull.Text = "Full Step"
        Me.rdoFull.UseVisualStyleBackColor = True
        '
        'cmdStop
        '
        Me.cmdStop.Location = New System.Drawing.Point(84, 45)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.Size = New System.Drawing.Size(75, 23)
        Me.cmdStop.TabIndex = 11
        Me.cmdStop.Text = "Stop"
        Me.cmdStop.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(259, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Speed"
        '
        'txtSpeed
        '
        Me.txtSpeed.Location = New System.Drawing.Point(262, 20)
        Me.txtSpeed.Name = "txtSpeed"
        Me.txtSpeed.Size = New System.Drawing.Size(48, 20)
        Me.txtSpeed.TabIndex = 9
        Me.txtSpeed.Text = "100"
        '
        'cmdContinuous
        '
        Me.cmdContinuous.Location = New System.Drawing.Point(6, 45)
        Me.cmdContinuous.Name = "cmdContinuous"
        Me.cmdContinuous.Size = New System.Drawing.Size(75, 23)
        Me.cmdContinuous.TabIndex = 8
        Me.cmdContinuous.Text = "Continuous"
        Me.cmdContinuous.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(81, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Steps Max 65534"
        '
        'cmdSteps
        '
        Me.cmdSteps.Location = New System.Drawing.Point(6, 17)
        Me.cmdSteps.Name = "cmdSteps"
        Me.cmdSteps.Size = New System.Drawing.Size(75, 23)
        Me.cmdSteps.TabIndex = 1
        Me.cmdSteps.Text = "Steps"
        Me.cmdSteps.UseVisualStyleBackColor = True
        '
        'progSteps
        '
        Me.progSteps.Location = New System.Drawing.Point(156, 19)
        Me.progSteps.Name = "progSteps"
        Me.progSteps.Size = New System.Drawing.Size(100, 13)
        Me.progSteps.TabIndex = 6
        '
        'txtSteps
        '
        Me.txtSteps.Location = New System.Drawing.Point(84, 19)
        Me.txtSteps.Name = "txtSteps"
        Me.txtSteps.Size = New System.Drawing.Size(66, 20)
        Me.txtSteps.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(207, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "BV4113 - IASI Motor Controller V1a"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(214, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Current Adddress"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(306, 7)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(26, 20)
        Me.txtAddress.TabIndex = 4
        Me.txtAddress.Text = "a"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 20000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.ReshowDelay = 100
        '
        'panSystem
        '
        Me.panSystem.BackColor = System.Drawing.Color.NavajoWhite
        Me.panSystem.Controls.Add(Me.txtC)
        Me.panSystem.Controls.Add(Me.txtAddress)
        Me.panSystem.Controls.Add(Me.Label6)
        Me.panSystem.Controls.Add(Me.labC)
        Me.panSystem.Controls.Add(Me.txtB)
        Me.panSystem.Controls.Add(Me.labB)
        Me.panSystem.Controls.Add(Me.labA)
        Me.panSystem.Controls.Add(Me.txtA)
        Me.panSystem.Controls.Add(Me.editHelp)
        Me.panSystem.Controls.Add(Me.cmdDoIt)
        Me.panSystem.Controls.Add(Me.cboSystem)
        Me.panSystem.Controls.Add(Me.Label7)
        Me.panSystem.Enabled = False
        Me.panSystem.Location = New System.Drawing.Point(12, 147)
        Me.panSystem.Name = "panSystem"
        Me.panSystem.Size = New System.Drawing.Size(343, 223)
        Me.panSystem.TabIndex = 3
        '
        'txtC
        '
        Me.txtC.Enabled = False
        Me.txtC.Location = New System.Drawing.Point(12, 95)
        Me.txtC.Name = "txtC"
        Me.txtC.Size = New System.Drawing.Size(277, 20)
        Me.txtC.TabIndex = 9
        '
        'labC
        '
        Me.labC.AutoSize = True
        Me.labC.Location = New System.Drawing.Point(293, 102)
        Me.labC.Name = "labC"
        Me.labC.Size = New System.Drawing.Size(39, 13)
        Me.labC.TabIndex = 8
        Me.labC.Text = "Label8"
        Me.labC.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labC.Visible = False
        '
        'txtB
        '
        Me.txtB.Enabled = False
        Me.txtB.Location = New System.Drawing.Point(129, 69)
        Me.txtB.Name = "txtB"
        Me.txtB.Size = New System.Drawing.Size(100, 20)
        Me.txtB.TabIndex = 7
        '
        'labB
        '
        Me.labB.AutoSize = True
        Me.labB.Location = New System.Drawing.Point(235, 72)
        Me.labB.Name = "labB"
        Me.labB.Size = New System.Drawing.Size(39, 13)
        Me.labB.TabIndex = 6
        Me.labB.Text = "Label8"
        Me.labB.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labB.Visible = False
        '
        'labA
        '
        Me.labA.AutoSize = True
        Me.labA.Location = New System.Drawing.Point(48, 72)
        Me.labA.Name = "labA"
        Me.labA.Size = New System.Drawing.Size(39, 13)
        Me.labA.TabIndex = 5
        Me.labA.Text = "Label8"
        Me.labA.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labA.Visible = False
        '
        'txtA
        '
        Me.txtA.Enabled = False
        Me.txtA.Location = New System.Drawing.Point(12, 69)
        Me.txtA.Name = "txtA"
        Me.txtA.Size = New System.Drawing.Size(36, 20)
        Me.txtA.TabIndex = 4
        '
        'editHelp
        '
        Me.editHelp.Location = New System.Drawing.Point(6, 130)
        Me.editHelp.Name = "editHelp"
        Me.editHelp.ReadOnly = True
        Me.editHelp.Size = New System.Drawing.Size(329, 69)
        Me.editHelp.TabIndex = 3
        Me.editHelp.Text = ""
        '
        'cmdDoIt
        '
        Me.cmdDoIt.Location = New System.Drawing.Point(6, 31)
        Me.cmdDoIt.Name = "cmdDoIt"
        Me.cmdDoIt.Size = New System.Drawing.Size(75, 23)
        Me.cmdDoIt.TabIndex = 2
        Me.cmdDoIt.Text = "Do It"
        Me.cmdDoIt.UseVisualStyleBackColor = True
        '
        'cboSystem
        '
        Me.cboSystem.FormattingEnabled = True
        Me.cboSystem.Location = New System.Drawing.Point(83, 33)
        Me.cboSystem.Name = "cboSystem"
        Me.cboSystem.Size = New System.Drawing.Size(249, 21)
        Me.cboSystem.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "IASI2 - System"
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(777, 382)
        Me.Controls.Add(Me.panSystem)
        Me.Controls.Add(Me.panDevice)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Form1"
        Me.Text = "Generic IASI"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panDevice.ResumeLayout(False)
        Me.panDevice.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.spnB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.spnA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.panSystem.ResumeLayout(False)
        Me.panSystem.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents port1 As System.IO.Ports.SerialPort
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboPort As System.Windows.Forms.ComboBox
    Friend WithEvents cboSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents panDevice As System.Windows.Forms.Panel
    Friend WithEvents cmdNon As System.Windows.Forms.Button
    Friend WithEvents cmdInv As System.Windows.Forms.Button
    Friend WithEvents txtNon As System.Windows.Forms.TextBox
    Friend WithEvents txtInv As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSteps As System.Windows.Forms.TextBox
    Friend WithEvents cmdSteps As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents progSteps As System.Windows.Forms.ProgressBar
    Friend WithEvents panSystem As System.Windows.Forms.Panel
    Friend WithEvents cboSystem As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdDoIt As System.Windows.Forms.Button
    Friend WithEvents txtA As System.Windows.Forms.TextBox
    Friend WithEvents editHelp As System.Windows.Forms.RichTextBox
    Friend WithEvents txtC As System.Windows.Forms.TextBox
    Friend WithEvents labC As System.Windows.Forms.Label
    Friend WithEvents txtB As System.Windows.Forms.TextBox
    Friend WithEvents labB As System.Windows.Forms.Label
    Friend WithEvents labA As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSpeed As System.Windows.Forms.TextBox
    Friend WithEvents cmdContinuous As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rdoForward As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHalf As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFull As System.Windows.Forms.RadioButton
    Friend WithEvents cmdStop As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtRamp As System.Windows.Forms.TextBox
    Friend WithEvents rdoBack As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents spnA As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdoBackA As System.Windows.Forms.RadioButton
    Friend WithEvents rdoForwardA As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOffA As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents rdoBackB As System.Windows.Forms.RadioButton
    Friend WithEvents rdoForwardB As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOffB As System.Windows.Forms.RadioButton
    Friend WithEvents spnB As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkPwmA As System.Windows.Forms.CheckBox
    Friend WithEvents chkPwmB As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents chkB As System.Windows.Forms.CheckBox
    Friend WithEvents rdoOpB As System.Windows.Forms.RadioButton
    Friend WithEvents rdoIpB As System.Windows.Forms.RadioButton
    Friend WithEvents chkA As System.Windows.Forms.CheckBox
    Friend WithEvents rdoOpA As System.Windows.Forms.RadioButton
    Friend WithEvents rdoIpA As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkMon As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtAtoD As System.Windows.Forms.TextBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

End Class
