Partial Class fmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnCspMove As System.Windows.Forms.Button
    Friend WithEvents btnHspMove As System.Windows.Forms.Button
    Friend WithEvents btnLspMove As System.Windows.Forms.Button
    Friend WithEvents btnHspPulseMove As System.Windows.Forms.Button
    Friend WithEvents btnLspPulseMove As System.Windows.Forms.Button
    Friend WithEvents btnHspOrg As System.Windows.Forms.Button
    Friend WithEvents btnLspOrg As System.Windows.Forms.Button
    Friend WithEvents labelSet As System.Windows.Forms.Label
    Friend WithEvents labelResultMsg As System.Windows.Forms.Label
    Friend WithEvents labelSingle As System.Windows.Forms.Label
    Friend WithEvents panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSlowDown As System.Windows.Forms.Button
    Friend WithEvents btnSlowStop As System.Windows.Forms.Button
    Friend WithEvents btnStopAll As System.Windows.Forms.Button
    Friend WithEvents btnStopY As System.Windows.Forms.Button
    Friend WithEvents btnStopX As System.Windows.Forms.Button
    Friend WithEvents labelYson As System.Windows.Forms.Label
    Friend WithEvents textBoxXson As System.Windows.Forms.TextBox
    Friend WithEvents labelXson As System.Windows.Forms.Label
    Friend WithEvents labelNcmode As System.Windows.Forms.Label
    Friend WithEvents textBoxYdir As System.Windows.Forms.TextBox
    Friend WithEvents textBoxNC As System.Windows.Forms.TextBox
    Friend WithEvents textBoxCmd As System.Windows.Forms.TextBox
    Friend WithEvents textBoxYson As System.Windows.Forms.TextBox
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSetNc As System.Windows.Forms.Button
    Friend WithEvents btnSetServoOn As System.Windows.Forms.Button
    Friend WithEvents btnSetMode As System.Windows.Forms.Button
    Friend WithEvents btnSetDefdir As System.Windows.Forms.Button
    Friend WithEvents btnSetVar As System.Windows.Forms.Button
    Friend WithEvents btnResetSystem As System.Windows.Forms.Button
    Friend WithEvents labelCard As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents listBoxMsg As System.Windows.Forms.ListBox
    Friend WithEvents labelYdir As System.Windows.Forms.Label
    Friend WithEvents textBoxXdir As System.Windows.Forms.TextBox
    Friend WithEvents labelXdir As System.Windows.Forms.Label
    Friend WithEvents textBoxYmode As System.Windows.Forms.TextBox
    Friend WithEvents labelYmode As System.Windows.Forms.Label
    Friend WithEvents textBoxXmode As System.Windows.Forms.TextBox
    Friend WithEvents labelXmode As System.Windows.Forms.Label
    Friend WithEvents btnInitial As System.Windows.Forms.Button
    Friend WithEvents comboBoxSlot As System.Windows.Forms.ComboBox
    Friend WithEvents textBoxHSP As System.Windows.Forms.TextBox
    Friend WithEvents labelHSP As System.Windows.Forms.Label
    Friend WithEvents textBoxLSP As System.Windows.Forms.TextBox
    Friend WithEvents labelLSP As System.Windows.Forms.Label
    Friend WithEvents textBoxAD As System.Windows.Forms.TextBox
    Friend WithEvents labelAD As System.Windows.Forms.Label
    Friend WithEvents panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnLimitY As System.Windows.Forms.Button
    Friend WithEvents btnLimitX As System.Windows.Forms.Button
    Friend WithEvents btnIsYStop As System.Windows.Forms.Button
    Friend WithEvents btnIsXStop As System.Windows.Forms.Button
    Friend WithEvents panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnArc02 As System.Windows.Forms.Button
    Friend WithEvents btnCircle02 As System.Windows.Forms.Button
    Friend WithEvents btnIntpLine02 As System.Windows.Forms.Button
    Friend WithEvents btnIntpLine As System.Windows.Forms.Button
    Friend WithEvents btnIntpPulse As System.Windows.Forms.Button
    Friend WithEvents labelDDA As System.Windows.Forms.Label
    Friend WithEvents textBoxDDA As System.Windows.Forms.TextBox
    Friend WithEvents labelStop As System.Windows.Forms.Label
    Friend WithEvents labelXY As System.Windows.Forms.Label
    Friend WithEvents labelCmd As System.Windows.Forms.Label
    Friend WithEvents labelInfo As System.Windows.Forms.Label

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    '
    ' Windows Form Designer generated code
    '
    Private Sub InitializeComponent()
        Me.panel3 = New System.Windows.Forms.Panel
        Me.btnCspMove = New System.Windows.Forms.Button
        Me.btnHspMove = New System.Windows.Forms.Button
        Me.btnLspMove = New System.Windows.Forms.Button
        Me.btnHspPulseMove = New System.Windows.Forms.Button
        Me.btnLspPulseMove = New System.Windows.Forms.Button
        Me.btnHspOrg = New System.Windows.Forms.Button
        Me.btnLspOrg = New System.Windows.Forms.Button
        Me.labelSet = New System.Windows.Forms.Label
        Me.labelResultMsg = New System.Windows.Forms.Label
        Me.labelSingle = New System.Windows.Forms.Label
        Me.panel2 = New System.Windows.Forms.Panel
        Me.btnSlowDown = New System.Windows.Forms.Button
        Me.btnSlowStop = New System.Windows.Forms.Button
        Me.btnStopAll = New System.Windows.Forms.Button
        Me.btnStopY = New System.Windows.Forms.Button
        Me.btnStopX = New System.Windows.Forms.Button
        Me.labelYson = New System.Windows.Forms.Label
        Me.textBoxXson = New System.Windows.Forms.TextBox
        Me.labelXson = New System.Windows.Forms.Label
        Me.labelNcmode = New System.Windows.Forms.Label
        Me.textBoxYdir = New System.Windows.Forms.TextBox
        Me.textBoxNC = New System.Windows.Forms.TextBox
        Me.textBoxYson = New System.Windows.Forms.TextBox
        Me.label1 = New System.Windows.Forms.Label
        Me.textBoxCmd = New System.Windows.Forms.TextBox
        Me.panel1 = New System.Windows.Forms.Panel
        Me.btnSetNc = New System.Windows.Forms.Button
        Me.btnSetServoOn = New System.Windows.Forms.Button
        Me.btnSetMode = New System.Windows.Forms.Button
        Me.btnSetDefdir = New System.Windows.Forms.Button
        Me.btnSetVar = New System.Windows.Forms.Button
        Me.btnResetSystem = New System.Windows.Forms.Button
        Me.labelCard = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.listBoxMsg = New System.Windows.Forms.ListBox
        Me.labelYdir = New System.Windows.Forms.Label
        Me.textBoxXdir = New System.Windows.Forms.TextBox
        Me.labelXdir = New System.Windows.Forms.Label
        Me.textBoxYmode = New System.Windows.Forms.TextBox
        Me.labelYmode = New System.Windows.Forms.Label
        Me.textBoxXmode = New System.Windows.Forms.TextBox
        Me.labelXmode = New System.Windows.Forms.Label
        Me.btnInitial = New System.Windows.Forms.Button
        Me.comboBoxSlot = New System.Windows.Forms.ComboBox
        Me.textBoxHSP = New System.Windows.Forms.TextBox
        Me.labelHSP = New System.Windows.Forms.Label
        Me.textBoxLSP = New System.Windows.Forms.TextBox
        Me.labelLSP = New System.Windows.Forms.Label
        Me.textBoxAD = New System.Windows.Forms.TextBox
        Me.labelAD = New System.Windows.Forms.Label
        Me.panel5 = New System.Windows.Forms.Panel
        Me.btnLimitY = New System.Windows.Forms.Button
        Me.btnLimitX = New System.Windows.Forms.Button
        Me.btnIsYStop = New System.Windows.Forms.Button
        Me.btnIsXStop = New System.Windows.Forms.Button
        Me.panel4 = New System.Windows.Forms.Panel
        Me.btnArc02 = New System.Windows.Forms.Button
        Me.btnCircle02 = New System.Windows.Forms.Button
        Me.btnIntpLine02 = New System.Windows.Forms.Button
        Me.btnIntpLine = New System.Windows.Forms.Button
        Me.btnIntpPulse = New System.Windows.Forms.Button
        Me.labelDDA = New System.Windows.Forms.Label
        Me.textBoxDDA = New System.Windows.Forms.TextBox
        Me.labelStop = New System.Windows.Forms.Label
        Me.labelXY = New System.Windows.Forms.Label
        Me.labelCmd = New System.Windows.Forms.Label
        Me.labelInfo = New System.Windows.Forms.Label
        '
        'panel3
        '
        Me.panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.panel3.Controls.Add(Me.btnCspMove)
        Me.panel3.Controls.Add(Me.btnHspMove)
        Me.panel3.Controls.Add(Me.btnLspMove)
        Me.panel3.Controls.Add(Me.btnHspPulseMove)
        Me.panel3.Controls.Add(Me.btnLspPulseMove)
        Me.panel3.Controls.Add(Me.btnHspOrg)
        Me.panel3.Controls.Add(Me.btnLspOrg)
        Me.panel3.Enabled = False
        Me.panel3.Location = New System.Drawing.Point(333, 39)
        Me.panel3.Size = New System.Drawing.Size(144, 184)
        '
        'btnCspMove
        '
        Me.btnCspMove.Location = New System.Drawing.Point(8, 152)
        Me.btnCspMove.Size = New System.Drawing.Size(128, 20)
        Me.btnCspMove.Text = "i8091 Csp Move"
        '
        'btnHspMove
        '
        Me.btnHspMove.Location = New System.Drawing.Point(8, 128)
        Me.btnHspMove.Size = New System.Drawing.Size(128, 20)
        Me.btnHspMove.Text = "i8091 Hsp Move"
        '
        'btnLspMove
        '
        Me.btnLspMove.Location = New System.Drawing.Point(8, 104)
        Me.btnLspMove.Size = New System.Drawing.Size(128, 20)
        Me.btnLspMove.Text = "i8091 Lsp Move"
        '
        'btnHspPulseMove
        '
        Me.btnHspPulseMove.Font = New System.Drawing.Font("PMingLiU", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnHspPulseMove.Location = New System.Drawing.Point(8, 80)
        Me.btnHspPulseMove.Size = New System.Drawing.Size(128, 20)
        Me.btnHspPulseMove.Text = "i8091 Hsp Pulse Move"
        '
        'btnLspPulseMove
        '
        Me.btnLspPulseMove.Font = New System.Drawing.Font("PMingLiU", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnLspPulseMove.Location = New System.Drawing.Point(8, 56)
        Me.btnLspPulseMove.Size = New System.Drawing.Size(128, 20)
        Me.btnLspPulseMove.Text = "i8091 Lsp Pulse Move"
        '
        'btnHspOrg
        '
        Me.btnHspOrg.Location = New System.Drawing.Point(8, 32)
        Me.btnHspOrg.Size = New System.Drawing.Size(128, 20)
        Me.btnHspOrg.Text = "i8091 Hsp Org"
        '
        'btnLspOrg
        '
        Me.btnLspOrg.Location = New System.Drawing.Point(8, 8)
        Me.btnLspOrg.Size = New System.Drawing.Size(128, 20)
        Me.btnLspOrg.Text = "i8091 Lsp Org"
        '
        'labelSet
        '
        Me.labelSet.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.labelSet.Location = New System.Drawing.Point(493, 15)
        Me.labelSet.Size = New System.Drawing.Size(80, 20)
        Me.labelSet.Text = "Set"
        '
        'labelResultMsg
        '
        Me.labelResultMsg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.labelResultMsg.Location = New System.Drawing.Point(13, 239)
        Me.labelResultMsg.Size = New System.Drawing.Size(144, 20)
        Me.labelResultMsg.Text = "Result Information"
        '
        'labelSingle
        '
        Me.labelSingle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.labelSingle.Location = New System.Drawing.Point(341, 15)
        Me.labelSingle.Size = New System.Drawing.Size(128, 20)
        Me.labelSingle.Text = "Single Axis Move"
        '
        'panel2
        '
        Me.panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.panel2.Controls.Add(Me.btnSlowDown)
        Me.panel2.Controls.Add(Me.btnSlowStop)
        Me.panel2.Controls.Add(Me.btnStopAll)
        Me.panel2.Controls.Add(Me.btnStopY)
        Me.panel2.Controls.Add(Me.btnStopX)
        Me.panel2.Enabled = False
        Me.panel2.Location = New System.Drawing.Point(181, 263)
        Me.panel2.Size = New System.Drawing.Size(144, 136)
        '
        'btnSlowDown
        '
        Me.btnSlowDown.Location = New System.Drawing.Point(8, 104)
        Me.btnSlowDown.Size = New System.Drawing.Size(128, 20)
        Me.btnSlowDown.Text = "i8091 Slow Down"
        '
        'btnSlowStop
        '
        Me.btnSlowStop.Location = New System.Drawing.Point(8, 80)
        Me.btnSlowStop.Size = New System.Drawing.Size(128, 20)
        Me.btnSlowStop.Text = "i8091 Slow Stop"
        '
        'btnStopAll
        '
        Me.btnStopAll.Location = New System.Drawing.Point(8, 56)
        Me.btnStopAll.Size = New System.Drawing.Size(128, 20)
        Me.btnStopAll.Text = "i8091 Stop All"
        '
        'btnStopY
        '
        Me.btnStopY.Location = New System.Drawing.Point(8, 32)
        Me.btnStopY.Size = New System.Drawing.Size(128, 20)
        Me.btnStopY.Text = "i8091 Stop Y"
        '
        'btnStopX
        '
        Me.btnStopX.Location = New System.Drawing.Point(8, 8)
        Me.btnStopX.Size = New System.Drawing.Size(128, 20)
        Me.btnStopX.Text = "i8091 Stop X"
        '
        'labelYson
        '
        Me.labelYson.Location = New System.Drawing.Point(181, 199)
        Me.labelYson.Size = New System.Drawing.Size(72, 20)
        Me.labelYson.Text = "Y Servo On"
        '
        'textBoxXson
        '
        Me.textBoxXson.BackColor = System.Drawing.SystemColors.Info
        Me.textBoxXson.Location = New System.Drawing.Point(253, 175)
        Me.textBoxXson.MaxLength = 5
        Me.textBoxXson.ReadOnly = True
        Me.textBoxXson.Size = New System.Drawing.Size(72, 22)
        Me.textBoxXson.Text = ""
        '
        'labelXson
        '
        Me.labelXson.Location = New System.Drawing.Point(181, 175)
        Me.labelXson.Size = New System.Drawing.Size(72, 20)
        Me.labelXson.Text = "X Servo On"
        '
        'labelNcmode
        '
        Me.labelNcmode.Location = New System.Drawing.Point(5, 199)
        Me.labelNcmode.Size = New System.Drawing.Size(72, 20)
        Me.labelNcmode.Text = "NC Mode"
        '
        'textBoxYdir
        '
        Me.textBoxYdir.BackColor = System.Drawing.SystemColors.Info
        Me.textBoxYdir.Location = New System.Drawing.Point(253, 151)
        Me.textBoxYdir.MaxLength = 5
        Me.textBoxYdir.ReadOnly = True
        Me.textBoxYdir.Size = New System.Drawing.Size(72, 22)
        Me.textBoxYdir.Text = ""
        '
        'textBoxNC
        '
        Me.textBoxNC.BackColor = System.Drawing.SystemColors.Info
        Me.textBoxNC.Location = New System.Drawing.Point(77, 199)
        Me.textBoxNC.MaxLength = 5
        Me.textBoxNC.ReadOnly = True
        Me.textBoxNC.Size = New System.Drawing.Size(72, 22)
        Me.textBoxNC.Text = ""
        '
        'textBoxYson
        '
        Me.textBoxYson.BackColor = System.Drawing.SystemColors.Info
        Me.textBoxYson.Location = New System.Drawing.Point(253, 199)
        Me.textBoxYson.MaxLength = 5
        Me.textBoxYson.ReadOnly = True
        Me.textBoxYson.Size = New System.Drawing.Size(72, 22)
        Me.textBoxYson.Text = ""
        '
        'label1
        '
        Me.label1.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Bold)
        Me.label1.Location = New System.Drawing.Point(29, 39)
        Me.label1.Size = New System.Drawing.Size(48, 20)
        Me.label1.Text = "Slot"
        '
        'textBoxCmd
        '
        Me.textBoxCmd.BackColor = System.Drawing.SystemColors.ControlLight
        Me.textBoxCmd.ForeColor = System.Drawing.Color.Black
        Me.textBoxCmd.Location = New System.Drawing.Point(181, 39)
        Me.textBoxCmd.ReadOnly = True
        Me.textBoxCmd.Size = New System.Drawing.Size(144, 22)
        Me.textBoxCmd.Text = ""
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.panel1.Controls.Add(Me.btnSetNc)
        Me.panel1.Controls.Add(Me.btnSetServoOn)
        Me.panel1.Controls.Add(Me.btnSetMode)
        Me.panel1.Controls.Add(Me.btnSetDefdir)
        Me.panel1.Controls.Add(Me.btnSetVar)
        Me.panel1.Controls.Add(Me.btnResetSystem)
        Me.panel1.Enabled = False
        Me.panel1.Location = New System.Drawing.Point(485, 39)
        Me.panel1.Size = New System.Drawing.Size(144, 184)
        '
        'btnSetNc
        '
        Me.btnSetNc.Location = New System.Drawing.Point(8, 128)
        Me.btnSetNc.Size = New System.Drawing.Size(128, 20)
        Me.btnSetNc.Text = "i8091 Set NC"
        '
        'btnSetServoOn
        '
        Me.btnSetServoOn.Location = New System.Drawing.Point(8, 104)
        Me.btnSetServoOn.Size = New System.Drawing.Size(128, 20)
        Me.btnSetServoOn.Text = "i8091 Set Servo ON"
        '
        'btnSetMode
        '
        Me.btnSetMode.Location = New System.Drawing.Point(8, 80)
        Me.btnSetMode.Size = New System.Drawing.Size(128, 20)
        Me.btnSetMode.Text = "i8091 Set Mode"
        '
        'btnSetDefdir
        '
        Me.btnSetDefdir.Location = New System.Drawing.Point(8, 56)
        Me.btnSetDefdir.Size = New System.Drawing.Size(128, 20)
        Me.btnSetDefdir.Text = "i8091 Set Def Dir"
        '
        'btnSetVar
        '
        Me.btnSetVar.Location = New System.Drawing.Point(8, 32)
        Me.btnSetVar.Size = New System.Drawing.Size(128, 20)
        Me.btnSetVar.Text = "i8091 Set Var"
        '
        'btnResetSystem
        '
        Me.btnResetSystem.Location = New System.Drawing.Point(8, 8)
        Me.btnResetSystem.Size = New System.Drawing.Size(128, 20)
        Me.btnResetSystem.Text = "i8091 Reset System"
        '
        'labelCard
        '
        Me.labelCard.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Bold)
        Me.labelCard.Location = New System.Drawing.Point(13, 15)
        Me.labelCard.Size = New System.Drawing.Size(160, 16)
        Me.labelCard.Text = "I-8091 Card : Not found"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(493, 383)
        Me.btnExit.Size = New System.Drawing.Size(128, 20)
        Me.btnExit.Text = "Exit"
        '
        'listBoxMsg
        '
        Me.listBoxMsg.Location = New System.Drawing.Point(5, 263)
        Me.listBoxMsg.Size = New System.Drawing.Size(160, 134)
        '
        'labelYdir
        '
        Me.labelYdir.Location = New System.Drawing.Point(181, 151)
        Me.labelYdir.Size = New System.Drawing.Size(72, 20)
        Me.labelYdir.Text = "Y Dir"
        '
        'textBoxXdir
        '
        Me.textBoxXdir.BackColor = System.Drawing.SystemColors.Info
        Me.textBoxXdir.Location = New System.Drawing.Point(253, 127)
        Me.textBoxXdir.MaxLength = 5
        Me.textBoxXdir.ReadOnly = True
        Me.textBoxXdir.Size = New System.Drawing.Size(72, 22)
        Me.textBoxXdir.Text = ""
        '
        'labelXdir
        '
        Me.labelXdir.Location = New System.Drawing.Point(181, 127)
        Me.labelXdir.Size = New System.Drawing.Size(72, 20)
        Me.labelXdir.Text = "X Dir"
        '
        'textBoxYmode
        '
        Me.textBoxYmode.BackColor = System.Drawing.SystemColors.Info
        Me.textBoxYmode.Location = New System.Drawing.Point(253, 103)
        Me.textBoxYmode.MaxLength = 3
        Me.textBoxYmode.ReadOnly = True
        Me.textBoxYmode.Size = New System.Drawing.Size(72, 22)
        Me.textBoxYmode.Text = ""
        '
        'labelYmode
        '
        Me.labelYmode.Location = New System.Drawing.Point(181, 103)
        Me.labelYmode.Size = New System.Drawing.Size(72, 20)
        Me.labelYmode.Text = "Y Mode"
        '
        'textBoxXmode
        '
        Me.textBoxXmode.BackColor = System.Drawing.SystemColors.Info
        Me.textBoxXmode.Location = New System.Drawing.Point(253, 79)
        Me.textBoxXmode.MaxLength = 3
        Me.textBoxXmode.ReadOnly = True
        Me.textBoxXmode.Size = New System.Drawing.Size(72, 22)
        Me.textBoxXmode.Text = ""
        '
        'labelXmode
        '
        Me.labelXmode.Location = New System.Drawing.Point(181, 79)
        Me.labelXmode.Size = New System.Drawing.Size(72, 20)
        Me.labelXmode.Text = "X Mode"
        '
        'btnInitial
        '
        Me.btnInitial.Enabled = False
        Me.btnInitial.Location = New System.Drawing.Point(21, 71)
        Me.btnInitial.Size = New System.Drawing.Size(128, 20)
        Me.btnInitial.Text = "Initial i8091 Card"
        '
        'comboBoxSlot
        '
        Me.comboBoxSlot.Items.Add("1")
        Me.comboBoxSlot.Items.Add("2")
        Me.comboBoxSlot.Items.Add("3")
        Me.comboBoxSlot.Items.Add("4")
        Me.comboBoxSlot.Items.Add("5")
        Me.comboBoxSlot.Items.Add("6")
        Me.comboBoxSlot.Items.Add("7")
        Me.comboBoxSlot.Location = New System.Drawing.Point(85, 39)
        Me.comboBoxSlot.Size = New System.Drawing.Size(64, 20)
        '
        'textBoxHSP
        '
        Me.textBoxHSP.BackColor = System.Drawing.SystemColors.Info
        Me.textBoxHSP.Location = New System.Drawing.Point(77, 175)
        Me.textBoxHSP.MaxLength = 5
        Me.textBoxHSP.ReadOnly = True
        Me.textBoxHSP.Size = New System.Drawing.Size(72, 22)
        Me.textBoxHSP.Text = ""
        '
        'labelHSP
        '
        Me.labelHSP.Location = New System.Drawing.Point(5, 175)
        Me.labelHSP.Size = New System.Drawing.Size(72, 20)
        Me.labelHSP.Text = "High Speed"
        '
        'textBoxLSP
        '
        Me.textBoxLSP.BackColor = System.Drawing.SystemColors.Info
        Me.textBoxLSP.Location = New System.Drawing.Point(77, 151)
        Me.textBoxLSP.MaxLength = 5
        Me.textBoxLSP.ReadOnly = True
        Me.textBoxLSP.Size = New System.Drawing.Size(72, 22)
        Me.textBoxLSP.Text = ""
        '
        'labelLSP
        '
        Me.labelLSP.Location = New System.Drawing.Point(5, 151)
        Me.labelLSP.Size = New System.Drawing.Size(72, 20)
        Me.labelLSP.Text = "Low Speed"
        '
        'textBoxAD
        '
        Me.textBoxAD.BackColor = System.Drawing.SystemColors.Info
        Me.textBoxAD.Location = New System.Drawing.Point(77, 127)
        Me.textBoxAD.MaxLength = 3
        Me.textBoxAD.ReadOnly = True
        Me.textBoxAD.Size = New System.Drawing.Size(72, 22)
        Me.textBoxAD.Text = ""
        '
        'labelAD
        '
        Me.labelAD.Location = New System.Drawing.Point(5, 127)
        Me.labelAD.Size = New System.Drawing.Size(72, 20)
        Me.labelAD.Text = "Acc Dec"
        '
        'panel5
        '
        Me.panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.panel5.Controls.Add(Me.btnLimitY)
        Me.panel5.Controls.Add(Me.btnLimitX)
        Me.panel5.Controls.Add(Me.btnIsYStop)
        Me.panel5.Controls.Add(Me.btnIsXStop)
        Me.panel5.Enabled = False
        Me.panel5.Location = New System.Drawing.Point(485, 263)
        Me.panel5.Size = New System.Drawing.Size(144, 112)
        '
        'btnLimitY
        '
        Me.btnLimitY.Location = New System.Drawing.Point(8, 80)
        Me.btnLimitY.Size = New System.Drawing.Size(128, 20)
        Me.btnLimitY.Text = "i8091 Limit Y"
        '
        'btnLimitX
        '
        Me.btnLimitX.Location = New System.Drawing.Point(8, 56)
        Me.btnLimitX.Size = New System.Drawing.Size(128, 20)
        Me.btnLimitX.Text = "i8091 Limit X"
        '
        'btnIsYStop
        '
        Me.btnIsYStop.Location = New System.Drawing.Point(8, 32)
        Me.btnIsYStop.Size = New System.Drawing.Size(128, 20)
        Me.btnIsYStop.Text = "i8091 Is Y Stop"
        '
        'btnIsXStop
        '
        Me.btnIsXStop.Location = New System.Drawing.Point(8, 8)
        Me.btnIsXStop.Size = New System.Drawing.Size(128, 20)
        Me.btnIsXStop.Text = "i8091 Is X Stop"
        '
        'panel4
        '
        Me.panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.panel4.Controls.Add(Me.btnArc02)
        Me.panel4.Controls.Add(Me.btnCircle02)
        Me.panel4.Controls.Add(Me.btnIntpLine02)
        Me.panel4.Controls.Add(Me.btnIntpLine)
        Me.panel4.Controls.Add(Me.btnIntpPulse)
        Me.panel4.Enabled = False
        Me.panel4.Location = New System.Drawing.Point(333, 263)
        Me.panel4.Size = New System.Drawing.Size(144, 136)
        '
        'btnArc02
        '
        Me.btnArc02.Location = New System.Drawing.Point(8, 104)
        Me.btnArc02.Size = New System.Drawing.Size(128, 20)
        Me.btnArc02.Text = "i8091 Arc02"
        '
        'btnCircle02
        '
        Me.btnCircle02.Location = New System.Drawing.Point(8, 80)
        Me.btnCircle02.Size = New System.Drawing.Size(128, 20)
        Me.btnCircle02.Text = "i8091 Circle02"
        '
        'btnIntpLine02
        '
        Me.btnIntpLine02.Location = New System.Drawing.Point(8, 56)
        Me.btnIntpLine02.Size = New System.Drawing.Size(128, 20)
        Me.btnIntpLine02.Text = "i8091 Intp Line02"
        '
        'btnIntpLine
        '
        Me.btnIntpLine.Location = New System.Drawing.Point(8, 32)
        Me.btnIntpLine.Size = New System.Drawing.Size(128, 20)
        Me.btnIntpLine.Text = "i8091 Intp Line"
        '
        'btnIntpPulse
        '
        Me.btnIntpPulse.Location = New System.Drawing.Point(8, 8)
        Me.btnIntpPulse.Size = New System.Drawing.Size(128, 20)
        Me.btnIntpPulse.Text = "i8091 Intp Pulse"
        '
        'labelDDA
        '
        Me.labelDDA.Location = New System.Drawing.Point(5, 103)
        Me.labelDDA.Size = New System.Drawing.Size(72, 20)
        Me.labelDDA.Text = "DDA cycle"
        '
        'textBoxDDA
        '
        Me.textBoxDDA.BackColor = System.Drawing.SystemColors.Info
        Me.textBoxDDA.Location = New System.Drawing.Point(77, 103)
        Me.textBoxDDA.MaxLength = 3
        Me.textBoxDDA.ReadOnly = True
        Me.textBoxDDA.Size = New System.Drawing.Size(72, 22)
        Me.textBoxDDA.Text = ""
        '
        'labelStop
        '
        Me.labelStop.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.labelStop.Location = New System.Drawing.Point(189, 239)
        Me.labelStop.Size = New System.Drawing.Size(128, 20)
        Me.labelStop.Text = "Stop / Slow"
        '
        'labelXY
        '
        Me.labelXY.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.labelXY.Location = New System.Drawing.Point(341, 239)
        Me.labelXY.Size = New System.Drawing.Size(128, 20)
        Me.labelXY.Text = "X and Y Axis Move"
        '
        'labelCmd
        '
        Me.labelCmd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.labelCmd.Location = New System.Drawing.Point(181, 15)
        Me.labelCmd.Size = New System.Drawing.Size(144, 20)
        Me.labelCmd.Text = "Current Command"
        '
        'labelInfo
        '
        Me.labelInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.labelInfo.Location = New System.Drawing.Point(493, 239)
        Me.labelInfo.Size = New System.Drawing.Size(88, 20)
        Me.labelInfo.Text = "Information"
        '
        'fmMain
        '
        Me.BackColor = System.Drawing.Color.Cyan
        Me.ClientSize = New System.Drawing.Size(640, 415)
        Me.Controls.Add(Me.panel3)
        Me.Controls.Add(Me.labelSet)
        Me.Controls.Add(Me.labelResultMsg)
        Me.Controls.Add(Me.labelSingle)
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.labelYson)
        Me.Controls.Add(Me.textBoxXson)
        Me.Controls.Add(Me.labelXson)
        Me.Controls.Add(Me.labelNcmode)
        Me.Controls.Add(Me.textBoxYdir)
        Me.Controls.Add(Me.textBoxNC)
        Me.Controls.Add(Me.textBoxYson)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.textBoxCmd)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.labelCard)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.listBoxMsg)
        Me.Controls.Add(Me.labelYdir)
        Me.Controls.Add(Me.textBoxXdir)
        Me.Controls.Add(Me.labelXdir)
        Me.Controls.Add(Me.textBoxYmode)
        Me.Controls.Add(Me.labelYmode)
        Me.Controls.Add(Me.textBoxXmode)
        Me.Controls.Add(Me.labelXmode)
        Me.Controls.Add(Me.btnInitial)
        Me.Controls.Add(Me.comboBoxSlot)
        Me.Controls.Add(Me.textBoxHSP)
        Me.Controls.Add(Me.labelHSP)
        Me.Controls.Add(Me.textBoxLSP)
        Me.Controls.Add(Me.labelLSP)
        Me.Controls.Add(Me.textBoxAD)
        Me.Controls.Add(Me.labelAD)
        Me.Controls.Add(Me.panel5)
        Me.Controls.Add(Me.panel4)
        Me.Controls.Add(Me.labelDDA)
        Me.Controls.Add(Me.textBoxDDA)
        Me.Controls.Add(Me.labelStop)
        Me.Controls.Add(Me.labelXY)
        Me.Controls.Add(Me.labelCmd)
        Me.Controls.Add(Me.labelInfo)
        Me.Text = "Demo I-8091 Card for Wincon8000"

    End Sub

#End Region 'Windows Form Designer generated code

End Class
