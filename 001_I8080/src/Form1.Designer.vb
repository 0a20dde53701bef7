Namespace I8080
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents buttonAutoScan As System.Windows.Forms.Button
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents buttonClrA0 As System.Windows.Forms.Button
    Friend WithEvents textBoxA0 As System.Windows.Forms.TextBox
    Friend WithEvents textBoxOverA0 As System.Windows.Forms.TextBox
    Friend WithEvents textBoxB0 As System.Windows.Forms.TextBox
    Friend WithEvents textBoxOverB0 As System.Windows.Forms.TextBox
    Friend WithEvents buttonClrB0 As System.Windows.Forms.Button
    Friend WithEvents textBoxA1 As System.Windows.Forms.TextBox
    Friend WithEvents buttonClrB1 As System.Windows.Forms.Button
    Friend WithEvents textBoxOverA1 As System.Windows.Forms.TextBox
    Friend WithEvents buttonClrA1 As System.Windows.Forms.Button
    Friend WithEvents textBoxB1 As System.Windows.Forms.TextBox
    Friend WithEvents textBoxOverB1 As System.Windows.Forms.TextBox
    Friend WithEvents textBoxOverB2 As System.Windows.Forms.TextBox
    Friend WithEvents textBoxB2 As System.Windows.Forms.TextBox
    Friend WithEvents buttonClrA2 As System.Windows.Forms.Button
    Friend WithEvents textBoxOverA2 As System.Windows.Forms.TextBox
    Friend WithEvents buttonClrB2 As System.Windows.Forms.Button
    Friend WithEvents textBoxA2 As System.Windows.Forms.TextBox
    Friend WithEvents textBoxOverB3 As System.Windows.Forms.TextBox
    Friend WithEvents textBoxB3 As System.Windows.Forms.TextBox
    Friend WithEvents buttonClrA3 As System.Windows.Forms.Button
    Friend WithEvents textBoxOverA3 As System.Windows.Forms.TextBox
    Friend WithEvents buttonClrB3 As System.Windows.Forms.Button
    Friend WithEvents textBoxA3 As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents buttonRead As System.Windows.Forms.Button
    Friend WithEvents textBoxDiXor As System.Windows.Forms.TextBox
    Friend WithEvents textBoxXor As System.Windows.Forms.TextBox
    Friend WithEvents panel2 As System.Windows.Forms.Panel
    Friend WithEvents textBoxModeA0 As System.Windows.Forms.TextBox
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents textBoxModeB0 As System.Windows.Forms.TextBox
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents textBoxModeB1 As System.Windows.Forms.TextBox
    Friend WithEvents label9 As System.Windows.Forms.Label
    Friend WithEvents textBoxModeA1 As System.Windows.Forms.TextBox
    Friend WithEvents label10 As System.Windows.Forms.Label
    Friend WithEvents textBoxModeB2 As System.Windows.Forms.TextBox
    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents textBoxModeA2 As System.Windows.Forms.TextBox
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents label13 As System.Windows.Forms.Label
    Friend WithEvents textBoxModeA3 As System.Windows.Forms.TextBox
    Friend WithEvents label14 As System.Windows.Forms.Label
    Friend WithEvents textBoxModeB3 As System.Windows.Forms.TextBox
    Friend WithEvents comboBoxChannel As System.Windows.Forms.ComboBox
    Friend WithEvents buttonSetMode As System.Windows.Forms.Button
    Friend WithEvents buttonSetFreqConfig As System.Windows.Forms.Button
    Friend WithEvents buttonReadFreqConfig As System.Windows.Forms.Button
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents buttonXor As System.Windows.Forms.Button
    Friend WithEvents textBoxSlot As System.Windows.Forms.TextBox
    Friend WithEvents timer2 As System.Windows.Forms.Timer
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents buttonDiXor As System.Windows.Forms.Button
    Friend WithEvents timer1 As System.Windows.Forms.Timer
    Friend WithEvents label15 As System.Windows.Forms.Label
    Friend WithEvents buttonExit As System.Windows.Forms.Button

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub


    Private Sub InitializeComponent()
      Me.panel1 = New System.Windows.Forms.Panel()
      Me.label5 = New System.Windows.Forms.Label()
      Me.buttonAutoScan = New System.Windows.Forms.Button()
      Me.label3 = New System.Windows.Forms.Label()
      Me.buttonClrA0 = New System.Windows.Forms.Button()
      Me.textBoxA0 = New System.Windows.Forms.TextBox()
      Me.textBoxOverA0 = New System.Windows.Forms.TextBox()
      Me.textBoxB0 = New System.Windows.Forms.TextBox()
      Me.textBoxOverB0 = New System.Windows.Forms.TextBox()
      Me.buttonClrB0 = New System.Windows.Forms.Button()
      Me.textBoxA1 = New System.Windows.Forms.TextBox()
      Me.buttonClrB1 = New System.Windows.Forms.Button()
      Me.textBoxOverA1 = New System.Windows.Forms.TextBox()
      Me.buttonClrA1 = New System.Windows.Forms.Button()
      Me.textBoxB1 = New System.Windows.Forms.TextBox()
      Me.textBoxOverB1 = New System.Windows.Forms.TextBox()
      Me.textBoxOverB2 = New System.Windows.Forms.TextBox()
      Me.textBoxB2 = New System.Windows.Forms.TextBox()
      Me.buttonClrA2 = New System.Windows.Forms.Button()
      Me.textBoxOverA2 = New System.Windows.Forms.TextBox()
      Me.buttonClrB2 = New System.Windows.Forms.Button()
      Me.textBoxA2 = New System.Windows.Forms.TextBox()
      Me.textBoxOverB3 = New System.Windows.Forms.TextBox()
      Me.textBoxB3 = New System.Windows.Forms.TextBox()
      Me.buttonClrA3 = New System.Windows.Forms.Button()
      Me.textBoxOverA3 = New System.Windows.Forms.TextBox()
      Me.buttonClrB3 = New System.Windows.Forms.Button()
      Me.textBoxA3 = New System.Windows.Forms.TextBox()
      Me.label4 = New System.Windows.Forms.Label()
      Me.buttonRead = New System.Windows.Forms.Button()
      Me.textBoxDiXor = New System.Windows.Forms.TextBox()
      Me.textBoxXor = New System.Windows.Forms.TextBox()
      Me.panel2 = New System.Windows.Forms.Panel()
      Me.textBoxModeA0 = New System.Windows.Forms.TextBox()
      Me.label7 = New System.Windows.Forms.Label()
      Me.label6 = New System.Windows.Forms.Label()
      Me.textBoxModeB0 = New System.Windows.Forms.TextBox()
      Me.label8 = New System.Windows.Forms.Label()
      Me.textBoxModeB1 = New System.Windows.Forms.TextBox()
      Me.label9 = New System.Windows.Forms.Label()
      Me.textBoxModeA1 = New System.Windows.Forms.TextBox()
      Me.label10 = New System.Windows.Forms.Label()
      Me.textBoxModeB2 = New System.Windows.Forms.TextBox()
      Me.label11 = New System.Windows.Forms.Label()
      Me.textBoxModeA2 = New System.Windows.Forms.TextBox()
      Me.label12 = New System.Windows.Forms.Label()
      Me.label13 = New System.Windows.Forms.Label()
      Me.textBoxModeA3 = New System.Windows.Forms.TextBox()
      Me.label14 = New System.Windows.Forms.Label()
      Me.textBoxModeB3 = New System.Windows.Forms.TextBox()
      Me.comboBoxChannel = New System.Windows.Forms.ComboBox()
      Me.buttonSetMode = New System.Windows.Forms.Button()
      Me.buttonSetFreqConfig = New System.Windows.Forms.Button()
      Me.buttonReadFreqConfig = New System.Windows.Forms.Button()
      Me.label2 = New System.Windows.Forms.Label()
      Me.buttonXor = New System.Windows.Forms.Button()
      Me.textBoxSlot = New System.Windows.Forms.TextBox()
      Me.timer2 = New System.Windows.Forms.Timer()
      Me.label1 = New System.Windows.Forms.Label()
      Me.buttonDiXor = New System.Windows.Forms.Button()
      Me.timer1 = New System.Windows.Forms.Timer()
      Me.label15 = New System.Windows.Forms.Label()
      Me.buttonExit = New System.Windows.Forms.Button()
      Me.panel1.BackColor = System.Drawing.Color.GreenYellow
      Me.panel1.Controls.Add(Me.label5)
      Me.panel1.Controls.Add(Me.buttonAutoScan)
      Me.panel1.Controls.Add(Me.label3)
      Me.panel1.Controls.Add(Me.buttonClrA0)
      Me.panel1.Controls.Add(Me.textBoxA0)
      Me.panel1.Controls.Add(Me.textBoxOverA0)
      Me.panel1.Controls.Add(Me.textBoxB0)
      Me.panel1.Controls.Add(Me.textBoxOverB0)
      Me.panel1.Controls.Add(Me.buttonClrB0)
      Me.panel1.Controls.Add(Me.textBoxA1)
      Me.panel1.Controls.Add(Me.buttonClrB1)
      Me.panel1.Controls.Add(Me.textBoxOverA1)
      Me.panel1.Controls.Add(Me.buttonClrA1)
      Me.panel1.Controls.Add(Me.textBoxB1)
      Me.panel1.Controls.Add(Me.textBoxOverB1)
      Me.panel1.Controls.Add(Me.textBoxOverB2)
      Me.panel1.Controls.Add(Me.textBoxB2)
      Me.panel1.Controls.Add(Me.buttonClrA2)
      Me.panel1.Controls.Add(Me.textBoxOverA2)
      Me.panel1.Controls.Add(Me.buttonClrB2)
      Me.panel1.Controls.Add(Me.textBoxA2)
      Me.panel1.Controls.Add(Me.textBoxOverB3)
      Me.panel1.Controls.Add(Me.textBoxB3)
      Me.panel1.Controls.Add(Me.buttonClrA3)
      Me.panel1.Controls.Add(Me.textBoxOverA3)
      Me.panel1.Controls.Add(Me.buttonClrB3)
      Me.panel1.Controls.Add(Me.textBoxA3)
      Me.panel1.Controls.Add(Me.label4)
      Me.panel1.Controls.Add(Me.buttonRead)
      Me.panel1.Location = New System.Drawing.Point(1, 37)
      Me.panel1.Size = New System.Drawing.Size(256, 376)
      Me.label5.Font = New System.Drawing.Font("PMingLiU", 10.0F, CType(System.Drawing.FontStyle.Bold, System.Drawing.FontStyle))
      Me.label5.ForeColor = System.Drawing.SystemColors.WindowText
      Me.label5.Location = New System.Drawing.Point(16, 16)
      Me.label5.Size = New System.Drawing.Size(192, 20)
      Me.label5.Text = "I-8080 Counter/Frequency Module"
      Me.buttonAutoScan.Location = New System.Drawing.Point(16, 328)
      Me.buttonAutoScan.Size = New System.Drawing.Size(104, 24)
      Me.buttonAutoScan.Text = "Enable Auto Scan"
      Me.label3.Location = New System.Drawing.Point(80, 40)
      Me.label3.Text = "Channel Value"
      Me.buttonClrA0.Location = New System.Drawing.Point(8, 64)
      Me.buttonClrA0.Text = "ClearA0"
      Me.textBoxA0.Location = New System.Drawing.Point(80, 64)
      Me.textBoxA0.ReadOnly = True
      Me.textBoxA0.Size = New System.Drawing.Size(112, 22)
      Me.textBoxA0.Text = ""
      Me.textBoxOverA0.Location = New System.Drawing.Point(200, 64)
      Me.textBoxOverA0.ReadOnly = True
      Me.textBoxOverA0.Size = New System.Drawing.Size(40, 22)
      Me.textBoxOverA0.Text = ""
      Me.textBoxB0.Location = New System.Drawing.Point(80, 96)
      Me.textBoxB0.ReadOnly = True
      Me.textBoxB0.Size = New System.Drawing.Size(112, 22)
      Me.textBoxB0.Text = ""
      Me.textBoxOverB0.Location = New System.Drawing.Point(200, 96)
      Me.textBoxOverB0.ReadOnly = True
      Me.textBoxOverB0.Size = New System.Drawing.Size(40, 22)
      Me.textBoxOverB0.Text = ""
      Me.buttonClrB0.Location = New System.Drawing.Point(8, 96)
      Me.buttonClrB0.Text = "ClearB0"
      Me.textBoxA1.Location = New System.Drawing.Point(80, 128)
      Me.textBoxA1.ReadOnly = True
      Me.textBoxA1.Size = New System.Drawing.Size(112, 22)
      Me.textBoxA1.Text = ""
      Me.buttonClrB1.Location = New System.Drawing.Point(8, 160)
      Me.buttonClrB1.Text = "ClearB1"
      Me.textBoxOverA1.Location = New System.Drawing.Point(200, 128)
      Me.textBoxOverA1.ReadOnly = True
      Me.textBoxOverA1.Size = New System.Drawing.Size(40, 22)
      Me.textBoxOverA1.Text = ""
      Me.buttonClrA1.Location = New System.Drawing.Point(8, 128)
      Me.buttonClrA1.Text = "ClearA1"
      Me.textBoxB1.Location = New System.Drawing.Point(80, 160)
      Me.textBoxB1.ReadOnly = True
      Me.textBoxB1.Size = New System.Drawing.Size(112, 22)
      Me.textBoxB1.Text = ""
      Me.textBoxOverB1.Location = New System.Drawing.Point(200, 160)
      Me.textBoxOverB1.ReadOnly = True
      Me.textBoxOverB1.Size = New System.Drawing.Size(40, 22)
      Me.textBoxOverB1.Text = ""
      Me.textBoxOverB2.Location = New System.Drawing.Point(200, 224)
      Me.textBoxOverB2.ReadOnly = True
      Me.textBoxOverB2.Size = New System.Drawing.Size(40, 22)
      Me.textBoxOverB2.Text = ""
      Me.textBoxB2.Location = New System.Drawing.Point(80, 224)
      Me.textBoxB2.ReadOnly = True
      Me.textBoxB2.Size = New System.Drawing.Size(112, 22)
      Me.textBoxB2.Text = ""
      Me.buttonClrA2.Location = New System.Drawing.Point(8, 192)
      Me.buttonClrA2.Text = "ClearA2"
      Me.textBoxOverA2.Location = New System.Drawing.Point(200, 192)
      Me.textBoxOverA2.ReadOnly = True
      Me.textBoxOverA2.Size = New System.Drawing.Size(40, 22)
      Me.textBoxOverA2.Text = ""
      Me.buttonClrB2.Location = New System.Drawing.Point(8, 224)
      Me.buttonClrB2.Text = "ClearB2"
      Me.textBoxA2.Location = New System.Drawing.Point(80, 192)
      Me.textBoxA2.ReadOnly = True
      Me.textBoxA2.Size = New System.Drawing.Size(112, 22)
      Me.textBoxA2.Text = ""
      Me.textBoxOverB3.Location = New System.Drawing.Point(200, 288)
      Me.textBoxOverB3.ReadOnly = True
      Me.textBoxOverB3.Size = New System.Drawing.Size(40, 22)
      Me.textBoxOverB3.Text = ""
      Me.textBoxB3.Location = New System.Drawing.Point(80, 288)
      Me.textBoxB3.ReadOnly = True
      Me.textBoxB3.Size = New System.Drawing.Size(112, 22)
      Me.textBoxB3.Text = ""
      Me.buttonClrA3.Location = New System.Drawing.Point(8, 256)
      Me.buttonClrA3.Text = "ClearA3"
      Me.textBoxOverA3.Location = New System.Drawing.Point(200, 256)
      Me.textBoxOverA3.ReadOnly = True
      Me.textBoxOverA3.Size = New System.Drawing.Size(40, 22)
      Me.textBoxOverA3.Text = ""
      Me.buttonClrB3.Location = New System.Drawing.Point(8, 288)
      Me.buttonClrB3.Text = "ClearB3"
      Me.textBoxA3.Location = New System.Drawing.Point(80, 256)
      Me.textBoxA3.ReadOnly = True
      Me.textBoxA3.Size = New System.Drawing.Size(112, 22)
      Me.textBoxA3.Text = ""
      Me.label4.Location = New System.Drawing.Point(192, 40)
      Me.label4.Size = New System.Drawing.Size(56, 16)
      Me.label4.Text = "Overflow"
      Me.buttonRead.Location = New System.Drawing.Point(136, 328)
      Me.buttonRead.Size = New System.Drawing.Size(104, 24)
      Me.buttonRead.Text = "Read Value"
      Me.textBoxDiXor.Location = New System.Drawing.Point(473, 45)
      Me.textBoxDiXor.ReadOnly = True
      Me.textBoxDiXor.Size = New System.Drawing.Size(72, 22)
      Me.textBoxDiXor.Text = ""
      Me.textBoxXor.Location = New System.Drawing.Point(473, 13)
      Me.textBoxXor.ReadOnly = True
      Me.textBoxXor.Size = New System.Drawing.Size(72, 22)
      Me.textBoxXor.Text = ""
      Me.panel2.BackColor = System.Drawing.Color.Plum
      Me.panel2.Controls.Add(Me.textBoxModeA0)
      Me.panel2.Controls.Add(Me.label7)
      Me.panel2.Controls.Add(Me.label6)
      Me.panel2.Controls.Add(Me.textBoxModeB0)
      Me.panel2.Controls.Add(Me.label8)
      Me.panel2.Controls.Add(Me.textBoxModeB1)
      Me.panel2.Controls.Add(Me.label9)
      Me.panel2.Controls.Add(Me.textBoxModeA1)
      Me.panel2.Controls.Add(Me.label10)
      Me.panel2.Controls.Add(Me.textBoxModeB2)
      Me.panel2.Controls.Add(Me.label11)
      Me.panel2.Controls.Add(Me.textBoxModeA2)
      Me.panel2.Controls.Add(Me.label12)
      Me.panel2.Controls.Add(Me.label13)
      Me.panel2.Controls.Add(Me.textBoxModeA3)
      Me.panel2.Controls.Add(Me.label14)
      Me.panel2.Controls.Add(Me.textBoxModeB3)
      Me.panel2.Location = New System.Drawing.Point(281, 181)
      Me.panel2.Size = New System.Drawing.Size(344, 184)
      Me.textBoxModeA0.Location = New System.Drawing.Point(88, 42)
      Me.textBoxModeA0.ReadOnly = True
      Me.textBoxModeA0.Size = New System.Drawing.Size(64, 22)
      Me.textBoxModeA0.Text = ""
      Me.label7.Location = New System.Drawing.Point(32, 42)
      Me.label7.Size = New System.Drawing.Size(56, 20)
      Me.label7.Text = "A0 Mode"
      Me.label6.Font = New System.Drawing.Font("PMingLiU", 9.75F, CType(System.Drawing.FontStyle.Bold, System.Drawing.FontStyle))
      Me.label6.ForeColor = System.Drawing.SystemColors.WindowText
      Me.label6.Location = New System.Drawing.Point(16, 8)
      Me.label6.Size = New System.Drawing.Size(288, 16)
      Me.label6.Text = "Current Channel Mode Value"
      Me.textBoxModeB0.Location = New System.Drawing.Point(88, 74)
      Me.textBoxModeB0.ReadOnly = True
      Me.textBoxModeB0.Size = New System.Drawing.Size(64, 22)
      Me.textBoxModeB0.Text = ""
      Me.label8.Location = New System.Drawing.Point(32, 74)
      Me.label8.Size = New System.Drawing.Size(56, 20)
      Me.label8.Text = "B0 Mode"
      Me.textBoxModeB1.Location = New System.Drawing.Point(88, 136)
      Me.textBoxModeB1.ReadOnly = True
      Me.textBoxModeB1.Size = New System.Drawing.Size(64, 22)
      Me.textBoxModeB1.Text = ""
      Me.label9.Location = New System.Drawing.Point(32, 136)
      Me.label9.Size = New System.Drawing.Size(56, 20)
      Me.label9.Text = "B1 Mode"
      Me.textBoxModeA1.Location = New System.Drawing.Point(88, 104)
      Me.textBoxModeA1.ReadOnly = True
      Me.textBoxModeA1.Size = New System.Drawing.Size(64, 22)
      Me.textBoxModeA1.Text = ""
      Me.label10.Location = New System.Drawing.Point(32, 104)
      Me.label10.Size = New System.Drawing.Size(56, 20)
      Me.label10.Text = "A1 Mode"
      Me.textBoxModeB2.Location = New System.Drawing.Point(240, 72)
      Me.textBoxModeB2.ReadOnly = True
      Me.textBoxModeB2.Size = New System.Drawing.Size(64, 22)
      Me.textBoxModeB2.Text = ""
      Me.label11.Location = New System.Drawing.Point(184, 72)
      Me.label11.Size = New System.Drawing.Size(56, 20)
      Me.label11.Text = "B2 Mode"
      Me.textBoxModeA2.Location = New System.Drawing.Point(240, 40)
      Me.textBoxModeA2.ReadOnly = True
      Me.textBoxModeA2.Size = New System.Drawing.Size(64, 22)
      Me.textBoxModeA2.Text = ""
      Me.label12.Location = New System.Drawing.Point(184, 104)
      Me.label12.Size = New System.Drawing.Size(56, 20)
      Me.label12.Text = "A3 Mode"
      Me.label13.Location = New System.Drawing.Point(184, 40)
      Me.label13.Size = New System.Drawing.Size(56, 20)
      Me.label13.Text = "A2 Mode"
      Me.textBoxModeA3.Location = New System.Drawing.Point(240, 104)
      Me.textBoxModeA3.ReadOnly = True
      Me.textBoxModeA3.Size = New System.Drawing.Size(64, 22)
      Me.textBoxModeA3.Text = ""
      Me.label14.Location = New System.Drawing.Point(184, 136)
      Me.label14.Size = New System.Drawing.Size(56, 20)
      Me.label14.Text = "B3 Mode"
      Me.textBoxModeB3.Location = New System.Drawing.Point(240, 136)
      Me.textBoxModeB3.ReadOnly = True
      Me.textBoxModeB3.Size = New System.Drawing.Size(64, 22)
      Me.textBoxModeB3.Text = ""
      Me.comboBoxChannel.Items.Add("A0")
      Me.comboBoxChannel.Items.Add("B0")
      Me.comboBoxChannel.Items.Add("A1")
      Me.comboBoxChannel.Items.Add("B1")
      Me.comboBoxChannel.Items.Add("A2")
      Me.comboBoxChannel.Items.Add("B2")
      Me.comboBoxChannel.Items.Add("A3")
      Me.comboBoxChannel.Items.Add("B3")
      Me.comboBoxChannel.Location = New System.Drawing.Point(473, 85)
      Me.comboBoxChannel.Size = New System.Drawing.Size(72, 20)
      Me.buttonSetMode.Location = New System.Drawing.Point(281, 85)
      Me.buttonSetMode.Size = New System.Drawing.Size(176, 24)
      Me.buttonSetMode.Text = "Set 8080 Channel Mode"
      Me.buttonSetFreqConfig.Location = New System.Drawing.Point(281, 133)
      Me.buttonSetFreqConfig.Size = New System.Drawing.Size(168, 24)
      Me.buttonSetFreqConfig.Text = "Set Frequency Configuration"
      Me.buttonReadFreqConfig.Location = New System.Drawing.Point(457, 133)
      Me.buttonReadFreqConfig.Size = New System.Drawing.Size(176, 24)
      Me.buttonReadFreqConfig.Text = "Read Frequency Configuration"
      Me.label2.Location = New System.Drawing.Point(201, 13)
      Me.label2.Size = New System.Drawing.Size(40, 20)
      Me.label2.Text = "Slot"
      Me.buttonXor.Location = New System.Drawing.Point(321, 13)
      Me.buttonXor.Size = New System.Drawing.Size(136, 20)
      Me.buttonXor.Text = "Read8080XorRegister"
      Me.textBoxSlot.Location = New System.Drawing.Point(137, 5)
      Me.textBoxSlot.ReadOnly = True
      Me.textBoxSlot.Size = New System.Drawing.Size(56, 22)
      Me.textBoxSlot.Text = ""
      Me.label1.Location = New System.Drawing.Point(25, 13)
      Me.label1.Size = New System.Drawing.Size(112, 20)
      Me.label1.Text = "This I-8080 found in"
      Me.buttonDiXor.Location = New System.Drawing.Point(321, 45)
      Me.buttonDiXor.Size = New System.Drawing.Size(136, 20)
      Me.buttonDiXor.Text = "Read8080DiXor"
      Me.timer1.Interval = 3
      Me.label15.Font = New System.Drawing.Font("PMingLiU", 14.25F, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
      Me.label15.ForeColor = System.Drawing.SystemColors.WindowText
      Me.label15.Location = New System.Drawing.Point(281, 381)
      Me.label15.Size = New System.Drawing.Size(176, 20)
      Me.label15.Text = "Demo By LANNOTRA"
      Me.buttonExit.Location = New System.Drawing.Point(489, 373)
      Me.buttonExit.Size = New System.Drawing.Size(88, 32)
      Me.buttonExit.Text = "Exit"
      Me.BackColor = System.Drawing.Color.DeepSkyBlue
      Me.ClientSize = New System.Drawing.Size(640, 420)
      Me.Controls.Add(Me.textBoxXor)
      Me.Controls.Add(Me.panel2)
      Me.Controls.Add(Me.comboBoxChannel)
      Me.Controls.Add(Me.buttonSetMode)
      Me.Controls.Add(Me.buttonSetFreqConfig)
      Me.Controls.Add(Me.buttonReadFreqConfig)
      Me.Controls.Add(Me.label2)
      Me.Controls.Add(Me.buttonXor)
      Me.Controls.Add(Me.textBoxSlot)
      Me.Controls.Add(Me.label1)
      Me.Controls.Add(Me.buttonDiXor)
      Me.Controls.Add(Me.label15)
      Me.Controls.Add(Me.buttonExit)
      Me.Controls.Add(Me.panel1)
      Me.Controls.Add(Me.textBoxDiXor)
      Me.Text = "I-8080 Demo for Wincon-8000"
    End Sub 'InitializeComponent

End Class
End Namespace
