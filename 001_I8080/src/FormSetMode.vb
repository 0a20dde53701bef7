Namespace I8080
Partial Public Class FormSetMode
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub FormSetMode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Form1.tempmode packs the whole setting into one byte: bits 0–1 channel mode, bits 2–3
        ' frequency mode, then low alarm, high alarm, low pass and invert flags in bits 4–7. It is
        ' copied here because setting comboBoxChannelMode below can raise its SelectedIndexChanged
        ' handler, which overwrites Form1.tempmode with the bare mode index.
        Dim modetemp As Short = CShort(Form1.tempmode)

        ' Indexes 0–7 alternate A/B, with the digit being the index divided by two, so 5 gives
        ' "B2". Any other value leaves the text box unchanged.
        Select Case Form1.channel
            Case 0
                Me.textBoxChannel.Text = "A0"
            Case 1
                Me.textBoxChannel.Text = "B0"
            Case 2
                Me.textBoxChannel.Text = "A1"
            Case 3
                Me.textBoxChannel.Text = "B1"
            Case 4
                Me.textBoxChannel.Text = "A2"
            Case 5
                Me.textBoxChannel.Text = "B2"
            Case 6
                Me.textBoxChannel.Text = "A3"
            Case 7
                Me.textBoxChannel.Text = "B3"
        End Select
        'show current mode
        Me.comboBoxChannelMode.SelectedIndex = modetemp And 3
        ' Bits 2–3 hold a frequency setting only in channel mode 2. For example, &H96 gives mode
        ' 150 And 3 = 2 and frequency (150 And 15) >> 2 = 1. In any other mode, the frequency is
        ' reset to 0 and its combo box is disabled.
        If (modetemp And 3) = 2 Then
            Me.comboBoxFreqMode.SelectedIndex = (modetemp And 15) >> 2
        Else
            Form1.tempFreq = 0
            Me.comboBoxFreqMode.SelectedIndex = 0
            Me.comboBoxFreqMode.Enabled = False
        End If
        'show current alarm enabled and invert
        If (modetemp And &H10) > 1 Then
            Form1.tempLowAlarm = True
        Else
            Form1.tempLowAlarm = False
        End If
        If (modetemp And &H20) > 1 Then
            Form1.tempHighAlarm = True
        Else
            Form1.tempHighAlarm = False
        End If
        If (modetemp And &H40) > 1 Then
            Form1.tempLowPass = True
        Else
            Form1.tempLowPass = False
        End If
        If (modetemp And &H80) > 1 Then
            Form1.tempInvert = True
        Else
            Form1.tempInvert = False
        End If
        ' Setting Checked raises the CheckStateChanged handlers, which write the same values back
        ' to Form1.
        Me.checkBoxLowAlarm.Checked = Form1.tempLowAlarm
        Me.checkBoxHighAlarm.Checked = Form1.tempHighAlarm
        Me.checkBoxLowPass.Checked = Form1.tempLowPass
        Me.checkBoxInvert.Checked = Form1.tempInvert
    End Sub

    'selected index changed
    Private Sub comboBoxChannelMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboBoxChannelMode.SelectedIndexChanged
        'frequency mode
        If Me.comboBoxChannelMode.SelectedIndex = 2 Then
            Me.comboBoxFreqMode.Enabled = True
        Else
            Me.comboBoxFreqMode.Enabled = False
        End If
        ' From here on, tempmode holds only the channel mode (0–3). The frequency and flags live
        ' in their own Form1 fields.
        Form1.tempmode = Me.comboBoxChannelMode.SelectedIndex
    End Sub

    'select freq mode
    Private Sub comboBoxFreqMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboBoxFreqMode.SelectedIndexChanged
        Form1.tempFreq = Convert.ToUInt16(Me.comboBoxFreqMode.SelectedIndex)
    End Sub

    Private Sub checkBoxLowAlarm_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkBoxLowAlarm.CheckStateChanged
        Form1.tempLowAlarm = Me.checkBoxLowAlarm.Checked
    End Sub

    Private Sub checkBoxHighAlarm_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkBoxHighAlarm.CheckStateChanged
        Form1.tempHighAlarm = Me.checkBoxHighAlarm.Checked
    End Sub

    Private Sub checkBoxLowPass_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkBoxLowPass.CheckStateChanged
        Form1.tempLowPass = Me.checkBoxLowPass.Checked
    End Sub

    Private Sub checkBoxInvert_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkBoxInvert.CheckStateChanged
        Form1.tempInvert = Me.checkBoxInvert.Checked
    End Sub

    'Cancel
    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        ' The temp fields may already have been changed by the handlers, so setOK, left untouched
        ' here, is what tells cancel apart from OK.
        Me.Close()
    End Sub

    'OK button: accept the settings
    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        Form1.setOK = True
        Me.Close()
    End Sub
End Class
End Namespace
