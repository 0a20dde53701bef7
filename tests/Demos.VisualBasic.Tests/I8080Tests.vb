''' <summary>
''' The jobs of the 8080 counter/frequency demo, through I8080.Form1 as its Main starts it, on a
''' simulated 8080 in slot 3.
''' </summary>
<TestFixture> Public Class I8080Tests
    Private Const Slot As Integer = 3
    Private form As I8080.Form1

    <SetUp> Public Sub ResetCard()
        Environment.SetEnvironmentVariable("WINCON_SLOTS", "3:8080")
        ' Empty input makes Numbers give 0 Hz for every channel, so AutoScan adds no pulses until
        ' a test sets frequencies.
        Environment.SetEnvironmentVariable("WINCON_I8080_INPUT", "")
        For ch As Integer = 0 To 7
            Wcon.i8080.SetChannelMode(Slot, ch, 0)
            Wcon.i8080.ClrCnt(Slot, ch)
        Next
        Wcon.i8080.SetFreqConfiguration(Slot, 0, 0, 0, 0, 0, 0)
    End Sub

    <TearDown> Public Sub CloseDemo()
        If form IsNot Nothing Then form.Dispose()
    End Sub

    ''' <summary>
    ''' Start comes after a test's own card setup, so whatever the form reads as it opens already
    ''' sees that setup.
    ''' </summary>
    Private Sub Start()
        form = New I8080.Form1()
        form.Show()
    End Sub

    ''' <summary>Chooses the channel, presses Set 8080 Channel Mode and answers its dialog.</summary>
    Private Sub InSetModeDialog(ByVal channel As Integer, ByVal fill As Action(Of I8080.FormSetMode))
        form.comboBoxChannel.SelectedIndex = channel
        ' If a different dialog opens, such as the Note box for a B channel, the cast throws
        ' inside the answer and Answer rethrows it once the click returns.
        Answer(AddressOf form.buttonSetMode.PerformClick, Sub(dialog) fill(DirectCast(dialog, I8080.FormSetMode)))
    End Sub

    ''' <summary>Sets a channel's mode through the Set 8080 Channel Mode dialog.</summary>
    Private Sub SetMode(ByVal channel As Integer, ByVal channelMode As Integer, Optional ByVal lowPass As Boolean = False)
        ' The written word is channelMode, plus the frequency mode shifted left by 2, plus &H40
        ' for low pass. For example, index 1 with low pass gives &H41.
        InSetModeDialog(channel,
                        Sub(setMode)
                            setMode.comboBoxChannelMode.SelectedIndex = channelMode
                            setMode.checkBoxLowPass.CheckState = If(lowPass, CheckState.Checked, CheckState.Unchecked)
                            ' button1 writes the mode. CancelWritesNoMode shows that button2
                            ' writes nothing.
                            setMode.button1.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>
    ''' Reads the card directly rather than the form, so tests can compare what the form shows with
    ''' what the card holds.
    ''' </summary>
    Private Function CardMode(ByVal ch As Integer) As Short
        Dim mode As Short
        Wcon.i8080.ReadChannelMode(Slot, ch, mode)
        Return mode
    End Function

    ''' <summary>
    ''' Hex, as the form shows counters in mode 0. For example, totals of 300 on A0 and 90 on B0
    ''' give 210, which is "D2"; a negative difference wraps, so -1 gives "FFFFFFFF".
    ''' </summary>
    Private Function UpDown(ByVal n As Integer) As String
        Dim count As UInteger, overflow As UShort
        Wcon.i8080.ReadCntUpDown(Slot, n, count, overflow)
        Return count.ToString("X")
    End Function

    ''' <summary>
    ''' Only the low 32 bits; the overflow count is ignored because no test comes near 2^32 pulses.
    ''' </summary>
    Private Function Total(ByVal ch As Integer) As UInteger
        Dim count As UInteger, overflow As UShort
        Wcon.i8080.ReadCntUp(Slot, ch, count, overflow)
        Return count
    End Function

    ''' <summary>
    ''' Channel 2 is A1, and its mode &amp;H46 shows as "46", unpadded hex. Channel 7 (B3) was reset
    ''' to 0 and shows "0".
    ''' </summary>
    <Test> Public Sub StartFindsTheCardReadsItsModesAndScans()
        Wcon.i8080.SetChannelMode(Slot, 2, &H46)
        Start()
        Assert.That(form.textBoxSlot.Text, [Is].EqualTo("3"))
        Assert.That(form.textBoxModeA1.Text, [Is].EqualTo("46"))
        Assert.That(form.textBoxModeB3.Text, [Is].EqualTo("0"))
        Assert.That(form.timer1.Enabled, [Is].True)
    End Sub

    ''' <summary>
    ''' With WINCON_SLOTS empty, ModuleIn gives 0 for every slot, so the form finds no card: it
    ''' leaves the slot box empty and does not start timer1.
    ''' </summary>
    <Test> Public Sub StartWithoutAnyCardLeavesTheSlotEmpty()
        Environment.SetEnvironmentVariable("WINCON_SLOTS", "")
        Start()
        Assert.That(form.textBoxSlot.Text, [Is].Empty)
        Assert.That(form.timer1.Enabled, [Is].False)
    End Sub

    <Test> Public Sub ReadValueShowsTheUpDownCounters()
        Start()
        ' Counter 0 is 1000 - 300 Hz and counter 1 is 400 - 100 Hz. Both are positive, so after
        ' the pump they are nonzero, their overflow is 0, and neither wraps.
        Environment.SetEnvironmentVariable("WINCON_I8080_INPUT", "1000,300,400,100")
        Pump(300)
        form.buttonRead.PerformClick()
        ' UpDown reads right after the click with no Pump in between, so the form and the card
        ' should agree.
        Assert.That(form.textBoxA0.Text, [Is].EqualTo(UpDown(0)).And.Not.EqualTo("0"))
        Assert.That(form.textBoxA1.Text, [Is].EqualTo(UpDown(1)).And.Not.EqualTo("0"))
        Assert.That(form.textBoxOverA0.Text, [Is].EqualTo("0"))
        Assert.That(form.textBoxB0.Text, [Is].Empty, "a B box in mode 0 is not refreshed")
    End Sub

    <Test> Public Sub AutoScanRefreshesTheValuesAndTogglesRead()
        Start()
        ' Only A0 gets input. Over the 300 ms pump, counter 0 becomes about 300 pulses and B0
        ' stays at 0.
        Environment.SetEnvironmentVariable("WINCON_I8080_INPUT", "1000")
        form.buttonAutoScan.PerformClick()
        Assert.That(form.buttonAutoScan.Text, [Is].EqualTo("Disable Auto Scan"))
        Assert.That(form.buttonRead.Enabled, [Is].False)
        Pump(300)
        ' Parsed as hex because mode 0 shows counters in hex.
        Assert.That(Convert.ToUInt32(form.textBoxA0.Text, 16), [Is].GreaterThan(0UI))
        form.buttonAutoScan.PerformClick()
        Assert.That(form.buttonAutoScan.Text, [Is].EqualTo("Enable Auto Scan"))
        Assert.That(form.buttonRead.Enabled, [Is].True)
        Assert.That(form.timer2.Enabled, [Is].False)
    End Sub

    <Test> Public Sub XorAndDiXorShowTheRegistersInHex()
        ' &H80 is the invert bit. Setting it on channels 0 and 3 gives bits 0 and 3, which is 1 +
        ' 8 = 9, shown as "9".
        Wcon.i8080.SetChannelMode(Slot, 0, &H80)
        Wcon.i8080.SetChannelMode(Slot, 3, &H83)
        Start()
        Pump(100)
        form.buttonXor.PerformClick()
        form.buttonDiXor.PerformClick()
        Assert.That(form.textBoxXor.Text, [Is].EqualTo("9"))
        Assert.That(form.textBoxDiXor.Text, [Is].EqualTo("9"), "no input: every level is low, so DiXor is the invert bits")
    End Sub

    <Test> Public Sub ClearButtonsZeroTheirChannels()
        Start()
        ' Channels A0, B0, A1 and B1 each count at 1000 Hz. The input is then emptied so that
        ' later scans add nothing back after a clear.
        Environment.SetEnvironmentVariable("WINCON_I8080_INPUT", "1000,1000,1000,1000")
        Pump(200)
        Environment.SetEnvironmentVariable("WINCON_I8080_INPUT", "")
        form.buttonClrB1.PerformClick()
        Assert.That(Total(3), [Is].EqualTo(0UI))
        Assert.That(Total(2), [Is].GreaterThan(0UI))
        form.buttonClrA0.PerformClick()
        Assert.That(Total(0), [Is].EqualTo(0UI))
        Assert.That(Total(1), [Is].EqualTo(0UI), "A0 in mode 0 clears B0 too")
    End Sub

    ''' <summary>
    ''' Channel mode 2, frequency mode 1 shifted left to 4, and low pass &amp;H40 together give
    ''' &amp;H46.
    ''' </summary>
    <Test> Public Sub SetChannelModeWritesTheComposedWord()
        Start()
        InSetModeDialog(2,
                        Sub(setMode)
                            Assert.That(setMode.textBoxChannel.Text, [Is].EqualTo("A1"))
                            setMode.comboBoxChannelMode.SelectedIndex = 2
                            setMode.comboBoxFreqMode.SelectedIndex = 1
                            setMode.checkBoxLowPass.CheckState = CheckState.Checked
                            setMode.button1.PerformClick()
                        End Sub)
        Assert.That(CardMode(2), [Is].EqualTo(&H46S))
        Assert.That(form.textBoxModeA1.Text, [Is].EqualTo("46"))
        Assert.That(form.buttonClrA1.Enabled, [Is].False, "no clear in frequency mode")
        Assert.That(CardMode(3), [Is].EqualTo(0S), "B1 keeps its mode when A1 is not in mode 0 or 1")
    End Sub

    <Test> Public Sub ReadFrequencyConfigurationOnlyShowsTheCardsValues()
        Wcon.i8080.SetFreqConfiguration(Slot, 1, 2, 3, 4, 5, 6)
        Start()
        Dim sent As String = Printed(
            Sub() Answer(AddressOf form.buttonReadFreqConfig.PerformClick,
                         Sub(dialog)
                             Dim config As I8080.FormFreqConfigDlg = DirectCast(dialog, I8080.FormFreqConfigDlg)
                             Assert.That(config.textBoxAutoTT.Text, [Is].EqualTo("1"))
                             Assert.That(config.textBoxHighVV.Text, [Is].EqualTo("6"))
                             Assert.That(config.textBoxLowTT.ReadOnly, [Is].True)
                             Assert.That(config.buttonCancel.Visible, [Is].False)
                             config.buttonOK.PerformClick()
                         End Sub))
        Assert.That(sent, Does.Not.Contain("SetFreqConfiguration"))
    End Sub

    ''' <summary>
    ''' Only the edited boxes change, so the other four keep the card's 2, 3, 4 and 5. A negative
    ''' value such as -60 still fits a Short.
    ''' </summary>
    <Test> Public Sub SetFrequencyConfigurationWritesTheEditedValues()
        Wcon.i8080.SetFreqConfiguration(Slot, 1, 2, 3, 4, 5, 6)
        Start()
        Answer(AddressOf form.buttonSetFreqConfig.PerformClick,
               Sub(dialog)
                   Dim config As I8080.FormFreqConfigDlg = DirectCast(dialog, I8080.FormFreqConfigDlg)
                   Assert.That(config.textBoxLowVV.Text, [Is].EqualTo("4"))
                   config.textBoxAutoTT.Text = "10"
                   config.textBoxHighVV.Text = "-60"
                   config.buttonOK.PerformClick()
               End Sub)
        Dim autoTT, autoVV, lowTT, lowVV, highTT, highVV As Short
        Wcon.i8080.ReadFreqConfiguration(Slot, autoTT, autoVV, lowTT, lowVV, highTT, highVV)
        Assert.That({autoTT, autoVV, lowTT, lowVV, highTT, highVV}, [Is].EqualTo({10S, 2S, 3S, 4S, 5S, -60S}))
    End Sub

    <Test> Public Sub ExitClosesOnlyOnYes()
        Start()
        ExitAsksFirst(form, form.buttonExit)
    End Sub

    ' The rules that the jobs rest on.

    <Test> Public Sub ModeWordKeepsTheFrequencyModeAndAddsTheFlagBits()
        ' Channel 4 is A2. The frequency mode is picked while the channel mode is 2, then the
        ' channel mode becomes 3: 3 + (2 << 2) = &HB, or &H4B with low pass, which shows the
        ' frequency mode survives the switch.
        Start()
        For Each lowPass As Boolean In {False, True}
            InSetModeDialog(4,
                            Sub(setMode)
                                setMode.comboBoxChannelMode.SelectedIndex = 2
                                setMode.comboBoxFreqMode.SelectedIndex = 2
                                setMode.comboBoxChannelMode.SelectedIndex = 3
                                setMode.checkBoxLowPass.CheckState = If(lowPass, CheckState.Checked, CheckState.Unchecked)
                                setMode.button1.PerformClick()
                            End Sub)
            Assert.That(form.textBoxModeA2.Text, [Is].EqualTo(If(lowPass, "4B", "B")))
        Next
    End Sub

    ''' <summary>
    ''' A0 in mode 1 gets &amp;H41, and B0 is given the same word. B0's clear button is then
    ''' disabled.
    ''' </summary>
    <Test> Public Sub AChannelInMode0Or1CopiesItsWordToB()
        Start()
        SetMode(0, 1, lowPass:=True)
        Assert.That(CardMode(1), [Is].EqualTo(&H41S))
        Assert.That(form.textBoxModeB0.Text, [Is].EqualTo("41"))
        Assert.That(form.buttonClrB0.Enabled, [Is].False)
    End Sub

    ''' <summary>
    ''' Mode 3 is chosen, but cancelling leaves the card and the form box at the 0 from ResetCard.
    ''' </summary>
    <Test> Public Sub CancelWritesNoMode()
        Start()
        InSetModeDialog(6,
                        Sub(setMode)
                            setMode.comboBoxChannelMode.SelectedIndex = 3
                            setMode.button2.PerformClick()
                        End Sub)
        Assert.That(CardMode(6), [Is].EqualTo(0S))
        Assert.That(form.textBoxModeA3.Text, [Is].EqualTo("0"))
    End Sub

    ''' <summary>
    ''' With A0 in mode 0 (a counter pair), choosing B0 opens a Note box rather than FormSetMode.
    ''' Once A0 is in mode 2, B0 opens the dialog and takes mode 3.
    ''' </summary>
    <Test> Public Sub BChannelOpensOnlyWhenItsAChannelIsNotACounterPair()
        Start()
        form.comboBoxChannel.SelectedIndex = 1
        Answer(AddressOf form.buttonSetMode.PerformClick,
               Sub(box)
                   Assert.That(box, [Is].Not.InstanceOf(Of I8080.FormSetMode))
                   Assert.That(box.Text, [Is].EqualTo("Note"))
                   Press(box, "OK")
               End Sub)
        SetMode(0, 2)
        SetMode(1, 3)
        Assert.That(CardMode(1), [Is].EqualTo(3S))
        Assert.That(form.textBoxModeB0.Text, [Is].EqualTo("3"))
    End Sub

    ''' <summary>
    ''' A0 in mode 3 shows its up count in decimal. A1 in mode 2 shows its 200 Hz input as "200.0",
    ''' with a blank overflow box.
    ''' </summary>
    <Test> Public Sub ReadValueShowsUpCountInDecimalAndFrequencyWithoutOverflow()
        Start()
        SetMode(0, 3)
        SetMode(2, 2)
        Environment.SetEnvironmentVariable("WINCON_I8080_INPUT", "1000,0,200")
        Pump(200)
        form.buttonRead.PerformClick()
        Assert.That(form.textBoxA0.Text, [Is].EqualTo(Total(0).ToString()).And.Not.EqualTo("0"))
        Assert.That(form.textBoxA1.Text, [Is].EqualTo("200.0"))
        Assert.That(form.textBoxOverA1.Text, [Is].EqualTo(" "))
    End Sub

    ''' <summary>
    ''' Unlike ClearButtonsZeroTheirChannels, A1 here is in mode 3, so its clear leaves B1's count
    ''' in place.
    ''' </summary>
    <Test> Public Sub ClearOfAnAChannelInMode2Or3LeavesB()
        Start()
        SetMode(2, 3)
        Environment.SetEnvironmentVariable("WINCON_I8080_INPUT", "0,0,1000,1000")
        Pump(200)
        Environment.SetEnvironmentVariable("WINCON_I8080_INPUT", "")
        form.buttonClrA1.PerformClick()
        Assert.That(Total(2), [Is].EqualTo(0UI))
        Assert.That(Total(3), [Is].GreaterThan(0UI))
    End Sub

    <Test> Public Sub FrequencyValueThatIsNotA16BitNumberWritesNothing()
        Start()
        Dim sent As String = Printed(
            Sub() Answer(AddressOf form.buttonSetFreqConfig.PerformClick,
                         Sub(dialog)
                             Dim config As I8080.FormFreqConfigDlg = DirectCast(dialog, I8080.FormFreqConfigDlg)
                             ' 70000 is above the Short maximum of 32767.
                             config.textBoxLowTT.Text = "70000"
                             ' OK is posted rather than clicked, so this answer returns and the
                             ' timer can answer the Note box that OK opens. The dialog then stays
                             ' open for the third answer to cancel.
                             config.BeginInvoke(Sub() config.buttonOK.PerformClick())
                         End Sub,
                         Sub(note)
                             Assert.That(note.Text, [Is].EqualTo("Note"))
                             Press(note, "OK")
                         End Sub,
                         Sub(dialog) DirectCast(dialog, I8080.FormFreqConfigDlg).buttonCancel.PerformClick()))
        Assert.That(sent, Does.Not.Contain("SetFreqConfiguration"))
    End Sub
End Class
