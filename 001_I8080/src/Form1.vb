' Drives a Wcon.i8080 card that reads counts and frequencies on eight channels, using a Windows
' Forms window. On load it looks through slots 1 to 7 for the first one whose driver initializes,
' then shows each channel's mode in hex. The private mode array decides which read call
' ScanAllChannel makes for each channel. Results go into the channelValue and channelOverflow
' arrays, which the Read button or timer2 copy into the text boxes. Mode and frequency settings go
' through modal dialogs: the Shared fields carry values both ways and setOK tells whether to write
' them back.
Imports System.ComponentModel
Imports Wincon

Namespace I8080
Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Combo-box index of the channel to configure, 0 to 7, following the order used at load: even
    ''' numbers are A channels (0 is A0, 2 is A1) and odd numbers are B channels (1 is B0, 3 is B1).
    ''' </summary>
    Public Shared channel As Integer
    ''' <summary>
    ''' Slot found by Form1_Load; every driver call passes it, so it must hold a working slot before
    ''' the other handlers run.
    ''' </summary>
    Private slot As Integer
    ''' <summary>
    ''' Upper bound 8 gives nine entries, of which 0 to 7 are used; the low two bits pick the read
    ''' call in ScanAllChannel, and the array is written only by buttonSetMode_Click.
    ''' </summary>
    Private mode(8) As Int16
    ''' <summary>
    ''' Holds the channel's current mode while FormSetMode is open, then is rebuilt from tempFreq
    ''' and the four flags below once setOK comes back True.
    ''' </summary>
    Public Shared tempmode As Integer
    Public Shared tempFreq As UInt16
    Public Shared tempLowAlarm As Boolean = False
    Public Shared tempHighAlarm As Boolean = False
    Public Shared tempLowPass As Boolean = False
    Public Shared tempInvert As Boolean = False
    ''' <summary>
    ''' The six values passed together to ReadFreqConfiguration and SetFreqConfiguration, and shared
    ''' with FormFreqConfigDlg.
    ''' </summary>
    Public Shared AutoTT, AutoVV, LowTT, LowVV, HighTT, HighVV As Int16
    ''' <summary>
    ''' Display text per channel, filled by ScanAllChannel and only then copied to the text boxes.
    ''' </summary>
    Private channelValue(8) As String
    Private channelOverflow(8) As String
    ''' <summary>
    ''' Cleared when a B channel's mode is locked by its A channel, which blocks the mode dialog.
    ''' </summary>
    Private openDlg As Boolean
    ''' <summary>
    ''' Reset to False before each dialog and tested afterwards, so settings are written only when
    ''' it comes back True.
    ''' </summary>
    Public Shared setOK As Boolean
    ''' <summary>
    ''' Set before FormFreqConfigDlg opens: True for the Read button, False for the Set button.
    ''' </summary>
    Public Shared ReadOnlyForm As Boolean
    Public Sub New()

        InitializeComponent()

    End Sub 'New

    ' The Main entry point for the application.
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1())
    End Sub 'Main


    ''' <summary>
    ''' Tries slots in rising order and keeps the first whose InitDriver returns 0; later slots are
    ''' never tried.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ret As Integer

        slot = 1
        Do

            ret = Wcon.i8080.InitDriver(slot)
            If ret = 0 Then
                textBoxSlot.Text = slot.ToString
                ' The AutoScan timer is started only once a slot has initialized.
                timer1.Enabled = True

                comboBoxChannel.Text = "A0"
                Dim channelMode As Short
                ' Channel indexes 0 to 7 map to A0, B0, A1, B1, A2, B2, A3, B3, so one reused
                ' variable fills the eight mode boxes in turn.
                Wcon.i8080.ReadChannelMode(slot, 0, channelMode)
                textBoxModeA0.Text = channelMode.ToString("X")
                Wcon.i8080.ReadChannelMode(slot, 1, channelMode)
                textBoxModeB0.Text = channelMode.ToString("X")
                Wcon.i8080.ReadChannelMode(slot, 2, channelMode)
                textBoxModeA1.Text = channelMode.ToString("X")
                Wcon.i8080.ReadChannelMode(slot, 3, channelMode)
                textBoxModeB1.Text = channelMode.ToString("X")
                Wcon.i8080.ReadChannelMode(slot, 4, channelMode)
                textBoxModeA2.Text = channelMode.ToString("X")
                Wcon.i8080.ReadChannelMode(slot, 5, channelMode)
                textBoxModeB2.Text = channelMode.ToString("X")
                Wcon.i8080.ReadChannelMode(slot, 6, channelMode)
                textBoxModeA3.Text = channelMode.ToString("X")
                Wcon.i8080.ReadChannelMode(slot, 7, channelMode)
                textBoxModeB3.Text = channelMode.ToString("X")
                Exit Do
            Else
                ' If no slot returns 0, the loop ends with slot at 8, timer1 off and the mode
                ' boxes left empty.
                slot += 1
            End If


        Loop Until slot > 7

    End Sub

    Private Sub buttonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExit.Click
        Me.Close()
    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' buttonExit's Close also raises this event, so every exit path asks; answering No sets
        ' Cancel and the form stays open.
        If MsgBox("Do you want to close Demo?", vbYesNo, "Demo") = vbNo Then
            e.Cancel = True
        End If
    End Sub

    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick

        ' Runs on its own timer, separate from timer2, which only reads and displays.
        Wcon.i8080.AutoScan()

    End Sub 'timer1_Tick

    Private Sub timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer2.Tick

        ' Same refresh as buttonRead_Click; scanning first makes sure the arrays match the current
        ' modes.
        ScanAllChannel()
        textBoxA0.Text = channelValue(0)
        textBoxOverA0.Text = channelOverflow(0)

        ' The B0 boxes are refreshed only when mode(1)'s low two bits are 2 or 3; otherwise they
        ' keep their previous text.
        If (mode(1) And &H3) > 1 Then
            textBoxB0.Text = channelValue(1)
            textBoxOverB0.Text = channelOverflow(1)
        End If
        If (mode(2) And &H3) > 1 Then
            textBoxA1.Text = channelValue(2)
            textBoxOverA1.Text = channelOverflow(2)
        Else
            textBoxA1.Text = channelValue(1)
            textBoxOverA1.Text = channelOverflow(1)
        End If
        If (mode(3) And &H3) > 1 Then
            textBoxB1.Text = channelValue(3)
            textBoxOverB1.Text = channelOverflow(3)
        End If
        If (mode(4) And &H3) > 1 Then
            textBoxA2.Text = channelValue(4)
            textBoxOverA2.Text = channelOverflow(4)
        Else
            textBoxA2.Text = channelValue(2)
            textBoxOverA2.Text = channelOverflow(2)
        End If
        If (mode(5) And &H3) > 1 Then
            textBoxB2.Text = channelValue(5)
            textBoxOverB2.Text = channelOverflow(5)
        End If
        If (mode(6) And &H3) > 1 Then
            textBoxA3.Text = channelValue(6)
            textBoxOverA3.Text = channelOverflow(6)
        Else
            textBoxA3.Text = channelValue(3)
            textBoxOverA3.Text = channelOverflow(3)
        End If
        If (mode(7) And &H3) > 1 Then
            textBoxB3.Text = channelValue(7)
            textBoxOverB3.Text = channelOverflow(7)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds channelValue and channelOverflow for all eight channels, choosing the driver read
    ''' for each from its mode's low two bits.
    ''' </summary>
    Public Sub ScanAllChannel()
        Dim tempint As UInt32
        Dim j As Integer
        Dim combineWord As UInt16 = 0
        Dim tempfloat As Single

        For j = 0 To 7
            ' Example: mode &H1A And 3 = 2, so the frequency read is used; a low-bit value of 0 or
            ' 1 uses the up/down count read.
            Select Case mode(j) And &H3
                Case 0, 1
                    Wcon.i8080.ReadCntUpDown(slot, j, tempint, combineWord)
                    ' Up/down counts are shown in hex, while up counts in case 3 are shown in
                    ' decimal.
                    channelValue(j) = tempint.ToString("X")
                    channelOverflow(j) = combineWord.ToString
                Case 2
                    Wcon.i8080.ReadFreq(slot, j, tempfloat)
                    ' Example: a frequency of 1234.56 is shown as "1234.6".
                    channelValue(j) = tempfloat.ToString("0.0")
                    ' The frequency read has no second value, so a space blanks the overflow box.
                    channelOverflow(j) = " "
                Case 3
                    Wcon.i8080.ReadCntUp(slot, j, tempint, combineWord)
                    channelValue(j) = tempint.ToString
                    channelOverflow(j) = combineWord.ToString
            End Select

        Next

    End Sub

    ' Button Read click event handler
    Private Sub buttonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonRead.Click
        ' Manual version of timer2_Tick; this button is disabled while auto scan runs.
        ScanAllChannel()
        textBoxA0.Text = channelValue(0)
        textBoxOverA0.Text = channelOverflow(0)

        If (mode(1) And &H3) > 1 Then
            textBoxB0.Text = channelValue(1)
            textBoxOverB0.Text = channelOverflow(1)
        End If
        If (mode(2) And &H3) > 1 Then
            textBoxA1.Text = channelValue(2)
            textBoxOverA1.Text = channelOverflow(2)
        Else
            textBoxA1.Text = channelValue(1)
            textBoxOverA1.Text = channelOverflow(1)
        End If
        If (mode(3) And &H3) > 1 Then
            textBoxB1.Text = channelValue(3)
            textBoxOverB1.Text = channelOverflow(3)
        End If
        If (mode(4) And &H3) > 1 Then
            textBoxA2.Text = channelValue(4)
            textBoxOverA2.Text = channelOverflow(4)
        Else
            textBoxA2.Text = channelValue(2)
            textBoxOverA2.Text = channelOverflow(2)
        End If
        If (mode(5) And &H3) > 1 Then
            textBoxB2.Text = channelValue(5)
            textBoxOverB2.Text = channelOverflow(5)
        End If
        If (mode(6) And &H3) > 1 Then
            textBoxA3.Text = channelValue(6)
            textBoxOverA3.Text = channelOverflow(6)
        Else
            textBoxA3.Text = channelValue(3)
            textBoxOverA3.Text = channelOverflow(3)
        End If
        If (mode(7) And &H3) > 1 Then
            textBoxB3.Text = channelValue(7)
            textBoxOverB3.Text = channelOverflow(7)
        End If

    End Sub

    Private Sub buttonAutoScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonAutoScan.Click
        ' Toggles timer2; Read is disabled while timer2 runs, so both paths never refresh at the
        ' same time.
        If timer2.Enabled Then
            timer2.Enabled = False
            buttonRead.Enabled = True
            buttonAutoScan.Text = "Enable Auto Scan"
        Else
            timer2.Enabled = True
            buttonRead.Enabled = False
            buttonAutoScan.Text = "Disable Auto Scan"
        End If
    End Sub

    ' Use the ReadXorRegister to get Xor register value
    Private Sub buttonXor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonXor.Click
        Dim temp As Short
        ' The register value is shown in hex.
        Wcon.i8080.ReadXorRegister(slot, temp)
        textBoxXor.Text = temp.ToString("X")
    End Sub

    ' Use the ReadDiXor to get DiXor register value
    Private Sub buttonDiXor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonDiXor.Click
        Dim temp As Short
        Wcon.i8080.ReadDiXor(slot, temp)
        textBoxDiXor.Text = temp.ToString("X")
    End Sub

    ' Button ClearA0 Click event handler
    Private Sub buttonClrA0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClrA0.Click
        ' When A0's mode has low bits 0 or 1, A0 and B0 are cleared together, matching
        ' buttonSetMode_Click, which copies that mode to B0 and disables B0's own clear button.
        Wcon.i8080.ClrCnt(slot, 0)
        If (mode(0) And &H3) < 2 Then
            Wcon.i8080.ClrCnt(slot, 1)
        End If
    End Sub

    ' Button ClearB0 Click event handler
    Private Sub buttonClrB0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClrB0.Click
        Wcon.i8080.ClrCnt(slot, 1)
    End Sub

    ' Button ClearA1 Click event handler
    Private Sub buttonClrA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClrA1.Click
        ' Same pairing as A0: channel 3 is cleared too when channel 2's low bits are below 2.
        Wcon.i8080.ClrCnt(slot, 2)
        If (mode(2) And &H3) < 2 Then
            Wcon.i8080.ClrCnt(slot, 3)
        End If
    End Sub

    ' Button ClearB1 Click event handler
    Private Sub buttonClrB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClrB1.Click
        Wcon.i8080.ClrCnt(slot, 3)

    End Sub

    ' Button ClearA2 Click event handler
    Private Sub buttonClrA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClrA2.Click
        ' Same pairing: channel 5 is cleared with channel 4 when channel 4's low bits are below 2.
        Wcon.i8080.ClrCnt(slot, 4)
        If (mode(4) And &H3) < 2 Then
            Wcon.i8080.ClrCnt(slot, 5)
        End If
    End Sub

    ' Button ClearB2 Click event handler
    Private Sub buttonClrB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClrB2.Click
        Wcon.i8080.ClrCnt(slot, 5)
    End Sub

    ' Button ClearA3 Click event handler
    Private Sub buttonClrA3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClrA3.Click
        ' Same pairing: channel 7 is cleared with channel 6 when channel 6's low bits are below 2.
        Wcon.i8080.ClrCnt(slot, 6)
        If (mode(6) And &H3) < 2 Then
            Wcon.i8080.ClrCnt(slot, 7)
        End If
    End Sub

    ' Button ClearB3 Click event handler
    Private Sub buttonClrB3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClrB3.Click
        Wcon.i8080.ClrCnt(slot, 7)
    End Sub

    Private Sub comboBoxChannel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboBoxChannel.SelectedIndexChanged
        ' SelectedIndex follows the combo order A0, B0, A1 and so on, giving the same channel
        ' numbers as the driver calls.
        channel = comboBoxChannel.SelectedIndex
    End Sub

    ' Button SetMode Click event handler
    Private Sub buttonSetMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSetMode.Click
        Dim temp As Int16
        openDlg = True
        setOK = False
        ' Odd indexes are B channels; their mode can only change when the paired A channel
        ' (channel - 1) allows it.
        If channel = 1 Or channel = 3 Or channel = 5 Or channel = 7 Then
            Wcon.i8080.ReadChannelMode(slot, channel - 1, temp)
            ' Example: an A mode of &H05 has low bits 1 and low nibble 5, so the dialog is
            ' blocked; &H0C has low bits 0 but low nibble 12, so it still opens.
            If ((temp And &H3) < 2) And Not ((temp And &HF) = 12) Then
                openDlg = False
            End If
        End If
        If openDlg Then
            ' The mode is read back from the card rather than from the mode array, so the dialog
            ' starts from the hardware value.
            Wcon.i8080.ReadChannelMode(slot, channel, temp)
            tempmode = temp
            Dim dlg As New FormSetMode
            dlg.ShowDialog()

            If setOK Then
                ' Bits 2 and 3 carry tempFreq, and each mask also clears higher bits. Example:
                ' tempmode &H26 with tempFreq 2 gives (&H26 Or 8) And 11 = &H0A. Case 3 sets both
                ' bits and keeps the rest.
                Select Case tempFreq
                    Case 0
                        tempmode = tempmode And &H3
                    Case 1
                        tempmode = (tempmode Or 4) And 7
                    Case 2
                        tempmode = (tempmode Or 8) And 11
                    Case 3
                        tempmode = tempmode Or 12
                End Select
                ' Bits 4 to 7 are set or cleared by the four flags, in that order: low alarm, high
                ' alarm, low pass, invert.
                If tempLowAlarm Then
                    tempmode = tempmode Or 16
                Else
                    tempmode = tempmode And 239
                End If
                If tempHighAlarm Then
                    tempmode = tempmode Or 32
                Else
                    tempmode = tempmode And 223
                End If
                If tempLowPass Then
                    tempmode = tempmode Or 64
                Else
                    tempmode = tempmode And 191
                End If
                If tempInvert Then
                    tempmode = tempmode Or 128
                Else
                    tempmode = tempmode And 127
                End If


                ' The array is updated before the write, because the branches below decide enable
                ' states and pairing from it.
                mode(channel) = tempmode
                Wcon.i8080.SetChannelMode(slot, channel, mode(channel))
                Select Case channel
                    Case 0
                        ' The clear button is disabled when the low bits are 2, the case that
                        ' ScanAllChannel reads as a frequency.
                        If (mode(channel) And &H3) = 2 Then
                            buttonClrA0.Enabled = False
                        Else
                            buttonClrA0.Enabled = True
                        End If
                        textBoxModeA0.Text = mode(channel).ToString("X")
                        ' With low bits 0 or 1, the A mode is copied to its B channel and written
                        ' to the card, and B0's clear button is disabled because clearing A0 then
                        ' clears both.
                        If (mode(channel) And 3) < 2 Then
                            mode(channel + 1) = mode(channel)
                            Wcon.i8080.SetChannelMode(slot, channel + 1, mode(channel + 1))
                            textBoxModeB0.Text = mode(channel + 1).ToString("X")
                            buttonClrB0.Enabled = False
                        End If

                    Case 1
                        If (mode(channel) And &H3) = 2 Then
                            buttonClrB0.Enabled = False
                        Else
                            buttonClrB0.Enabled = True
                        End If
                        textBoxModeB0.Text = mode(channel).ToString("X")
                    Case 2

                        If (mode(channel) And &H3) = 2 Then
                            buttonClrA1.Enabled = False
                        Else
                            buttonClrA1.Enabled = True
                        End If
                        textBoxModeA1.Text = mode(channel).ToString("X")
                        If (mode(channel) And 3) < 2 Then
                            mode(channel + 1) = mode(channel)
                            Wcon.i8080.SetChannelMode(slot, channel + 1, mode(channel + 1))
                            textBoxModeB1.Text = mode(channel + 1).ToString("X")
                            buttonClrB1.Enabled = False
                        End If

                    Case 3
                        If (mode(channel) And &H3) = 2 Then
                            buttonClrB1.Enabled = False
                        Else
                            buttonClrB1.Enabled = True
                        End If
                        textBoxModeB1.Text = mode(channel).ToString("X")
                    Case 4
                        If (mode(channel) And &H3) = 2 Then
                            buttonClrA2.Enabled = False
                        Else
                            buttonClrA2.Enabled = True
                        End If
                        textBoxModeA2.Text = mode(channel).ToString("X")
                        If (mode(channel) And 3) < 2 Then
                            mode(channel + 1) = mode(channel)
                            Wcon.i8080.SetChannelMode(slot, channel + 1, mode(channel + 1))
                            textBoxModeB2.Text = mode(channel + 1).ToString("X")
                            buttonClrB2.Enabled = False
                        End If
                    Case 5
                        If (mode(channel) And &H3) = 2 Then
                            buttonClrB2.Enabled = False
                        Else
                            buttonClrB2.Enabled = True
                        End If
                        textBoxModeB2.Text = mode(channel).ToString("X")
                    Case 6
                        If (mode(channel) And &H3) = 2 Then
                            buttonClrA3.Enabled = False
                        Else
                            buttonClrA3.Enabled = True
                        End If
                        textBoxModeA3.Text = mode(channel).ToString("X")
                        ' Same test as the other A cases, written as Not > 1, which equals < 2 for
                        ' the two-bit value.
                        If Not ((mode(channel) And 3) > 1) Then
                            mode(channel + 1) = mode(channel)
                            Wcon.i8080.SetChannelMode(slot, channel + 1, mode(channel + 1))
                            textBoxModeB3.Text = mode(channel + 1).ToString("X")
                            buttonClrB3.Enabled = False
                        End If
                    Case 7
                        If (mode(channel) And &H3) = 2 Then
                            buttonClrB3.Enabled = False
                        Else
                            buttonClrB3.Enabled = True
                        End If
                        textBoxModeB3.Text = mode(channel).ToString("X")
                    Case Else
                End Select
            End If
        Else
            ' Shown instead of the dialog when the check on the paired A channel blocked it;
            ' nothing is written.
            MessageBox.Show("This A channel mode is Dir/Pulse or Up/Down Counting, cannot change B channel Mode", "Note", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
    End Sub


    Private Sub buttonReadFreqConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonReadFreqConfig.Click
        ' Loads the current settings into the Shared fields so the dialog can show them;
        ' ReadOnlyForm True means nothing is written afterwards.
        Wcon.i8080.ReadFreqConfiguration(slot, AutoTT, AutoVV, LowTT, LowVV, HighTT, HighVV)
        ReadOnlyForm = True
        Dim dlg As New FormFreqConfigDlg


        dlg.ShowDialog()
    End Sub


    Private Sub buttonSetFreqConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSetFreqConfig.Click
        ' Loads the current settings first, so the dialog starts from the card's values.
        Wcon.i8080.ReadFreqConfiguration(slot, AutoTT, AutoVV, LowTT, LowVV, HighTT, HighVV)
        ReadOnlyForm = False
        setOK = False
        Dim dlg As New FormFreqConfigDlg
        dlg.ShowDialog()
        If setOK Then
            ' The six Shared values are written back only when setOK came back True.
            Wcon.i8080.SetFreqConfiguration(slot, AutoTT, AutoVV, LowTT, LowVV, HighTT, HighVV)
        End If

    End Sub

End Class
End Namespace
