Namespace I8080
Partial Public Class FormSetMode
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents button1 As System.Windows.Forms.Button
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents checkBoxInvert As System.Windows.Forms.CheckBox
    Friend WithEvents checkBoxHighAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents checkBoxLowAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents checkBoxLowPass As System.Windows.Forms.CheckBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents button2 As System.Windows.Forms.Button
    Friend WithEvents textBoxChannel As System.Windows.Forms.TextBox
    Friend WithEvents comboBoxChannelMode As System.Windows.Forms.ComboBox
    Friend WithEvents comboBoxFreqMode As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.button1 = New System.Windows.Forms.Button
        Me.label1 = New System.Windows.Forms.Label
        Me.panel1 = New System.Windows.Forms.Panel
        Me.checkBoxInvert = New System.Windows.Forms.CheckBox
        Me.checkBoxHighAlarm = New System.Windows.Forms.CheckBox
        Me.checkBoxLowAlarm = New System.Windows.Forms.CheckBox
        Me.checkBoxLowPass = New System.Windows.Forms.CheckBox
        Me.label2 = New System.Windows.Forms.Label
        Me.label3 = New System.Windows.Forms.Label
        Me.button2 = New System.Windows.Forms.Button
        Me.textBoxChannel = New System.Windows.Forms.TextBox
        Me.comboBoxChannelMode = New System.Windows.Forms.ComboBox
        Me.comboBoxFreqMode = New System.Windows.Forms.ComboBox
        '
        'button1
        '
        Me.button1.Location = New System.Drawing.Point(173, 219)
        Me.button1.Size = New System.Drawing.Size(88, 24)
        Me.button1.Text = "OK"
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(53, 11)
        Me.label1.Text = "Current Channel"
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.Turquoise
        Me.panel1.Controls.Add(Me.checkBoxInvert)
        Me.panel1.Controls.Add(Me.checkBoxHighAlarm)
        Me.panel1.Controls.Add(Me.checkBoxLowAlarm)
        Me.panel1.Controls.Add(Me.checkBoxLowPass)
        Me.panel1.Controls.Add(Me.label2)
        Me.panel1.Controls.Add(Me.label3)
        Me.panel1.Location = New System.Drawing.Point(21, 43)
        Me.panel1.Size = New System.Drawing.Size(416, 168)
        '
        'checkBoxInvert
        '
        Me.checkBoxInvert.Location = New System.Drawing.Point(216, 128)
        Me.checkBoxInvert.Size = New System.Drawing.Size(168, 20)
        Me.checkBoxInvert.Text = "Invert This Channel"
        '
        'checkBoxHighAlarm
        '
        Me.checkBoxHighAlarm.Location = New System.Drawing.Point(16, 128)
        Me.checkBoxHighAlarm.Size = New System.Drawing.Size(168, 20)
        Me.checkBoxHighAlarm.Text = "Enable High Alamr"
        '
        'checkBoxLowAlarm
        '
        Me.checkBoxLowAlarm.Location = New System.Drawing.Point(16, 96)
        Me.checkBoxLowAlarm.Size = New System.Drawing.Size(168, 20)
        Me.checkBoxLowAlarm.Text = "Enable Low Alarm"
        '
        'checkBoxLowPass
        '
        Me.checkBoxLowPass.Location = New System.Drawing.Point(216, 96)
        Me.checkBoxLowPass.Size = New System.Drawing.Size(168, 20)
        Me.checkBoxLowPass.Text = "Enable Low Pass Filter"
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(16, 24)
        Me.label2.Size = New System.Drawing.Size(104, 20)
        Me.label2.Text = "Set Channel Mode"
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(16, 56)
        Me.label3.Size = New System.Drawing.Size(104, 20)
        Me.label3.Text = "Frequency Mode"
        '
        'button2
        '
        Me.button2.Location = New System.Drawing.Point(285, 219)
        Me.button2.Size = New System.Drawing.Size(88, 24)
        Me.button2.Text = "Cancel"
        '
        'textBoxChannel
        '
        Me.textBoxChannel.Location = New System.Drawing.Point(157, 11)
        Me.textBoxChannel.ReadOnly = True
        Me.textBoxChannel.Size = New System.Drawing.Size(64, 22)
        Me.textBoxChannel.Text = ""
        '
        'comboBoxChannelMode
        '
        Me.comboBoxChannelMode.Items.Add("Dir/Pluse Counting")
        Me.comboBoxChannelMode.Items.Add("Up/Down Counting")
        Me.comboBoxChannelMode.Items.Add("Frequency Mode")
        Me.comboBoxChannelMode.Items.Add("Up Counting")
        Me.comboBoxChannelMode.Location = New System.Drawing.Point(157, 59)
        Me.comboBoxChannelMode.Size = New System.Drawing.Size(192, 20)
        '
        'comboBoxFreqMode
        '
        Me.comboBoxFreqMode.Items.Add("Auto Select")
        Me.comboBoxFreqMode.Items.Add("Select Low Frequency")
        Me.comboBoxFreqMode.Items.Add("Select High Frequency")
        Me.comboBoxFreqMode.Items.Add("Stop this channel")
        Me.comboBoxFreqMode.Location = New System.Drawing.Point(157, 99)
        Me.comboBoxFreqMode.Size = New System.Drawing.Size(192, 20)
        '
        'FormSetMode
        '
        Me.ClientSize = New System.Drawing.Size(458, 255)
        Me.Controls.Add(Me.button1)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.textBoxChannel)
        Me.Controls.Add(Me.comboBoxChannelMode)
        Me.Controls.Add(Me.comboBoxFreqMode)
        Me.Controls.Add(Me.panel1)
        Me.Location = New System.Drawing.Point(100, 100)
        Me.Text = "FormSetMode"

    End Sub

End Class
End Namespace
