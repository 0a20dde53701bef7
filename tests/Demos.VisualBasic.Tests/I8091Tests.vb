''' <summary>
''' The jobs of the 8091 motion demo, through fmMain as its Main starts it, on a simulated 8091
''' in slot 5. What a command only tells the card is read back through the card's own calls or
''' the line that the stand-in printed.
''' </summary>
<TestFixture> Public Class I8091Tests
    ''' <summary>
    ''' The slot number must match the "5:8091" set in PutTheCardInSlot5 and the "slot 5" text the
    ''' assertions expect, because the Wcon.I8091 reads below address the card by this number.
    ''' </summary>
    Private Const Card As Byte = 5
    ''' <summary>
    ''' Set only in Start, so it is Nothing in a test that never calls Start; CloseDemo checks for
    ''' that before disposing.
    ''' </summary>
    Private form As i8091Demo_VB.fmMain

    <SetUp> Public Sub PutTheCardInSlot5()
        ' Each test starts with a single 8091 in slot 5; a test needing another layout sets the
        ' variable again before Start, as StartWithoutACardLeavesThePanelsOff does.
        Environment.SetEnvironmentVariable("WINCON_SLOTS", "5:8091")
        ' Cleared here because environment variables last for the whole process, so the limit bits
        ' set in LimitXAndYShowTheSwitchBitsOneALine would otherwise reach later tests.
        Environment.SetEnvironmentVariable("WINCON_I8091_LIMITS", "")
    End Sub

    <TearDown> Public Sub CloseDemo()
        ' A fresh fmMain is built by each Start, so the previous one is disposed after every test.
        If form IsNot Nothing Then form.Dispose()
    End Sub

    Private Function Start() As String
        ' Built here rather than in SetUp so a test can change the environment first; the returned
        ' text is what Show printed, which holds the start-up commands.
        form = New i8091Demo_VB.fmMain()
        Return Printed(AddressOf form.Show)
    End Function

    ''' <summary>Clicks the button and answers its fmDlg1 or fmDlg2 with the action, then OK.</summary>
    Private Function Send(ByVal button As Button, ByVal fill As Action(Of Form)) As String
        ' Filling and OK happen inside the action passed to Answer, so the whole exchange falls
        ' within one Printed capture, and what it printed is returned.
        Return Printed(Sub() Answer(AddressOf button.PerformClick,
                                    Sub(dialog)
                                        ' The fill runs before OK so the dialog's controls already
                                        ' hold the values when OK is pressed.
                                        fill(dialog)
                                        Press(dialog, "OK")
                                    End Sub))
    End Function

    ''' <summary>Fills the dialog as Send does, but OK only brings a note: the dialog stays open
    ''' and Cancel closes it. Returns what was sent.</summary>
    Private Function Refused(ByVal button As Button, ByVal fill As Action(Of Form)) As String
        Return Printed(Sub() Answer(AddressOf button.PerformClick,
                                    Sub(dialog)
                                        fill(dialog)
                                        ' The press is posted with BeginInvoke so it runs after
                                        ' this action returns; the note it brings goes to the
                                        ' third action, and the dialog, still open, is cancelled
                                        ' by the fourth.
                                        dialog.BeginInvoke(Sub() Press(dialog, "OK"))
                                    End Sub,
                                    Sub(note) Press(note, "OK"),
                                    Sub(dialog) Press(dialog, "Cancel")))
    End Function

    ''' <summary>Chooses the axis (and, where given, the second panel's choice) in fmDlg2.</summary>
    Private Function Axis(ByVal x As Boolean, Optional ByVal ccw As Boolean = False, Optional ByVal number As String = Nothing) As Action(Of Form)
        Return Sub(dialog)
                   ' Only for buttons that open fmDlg2; given an fmDlg1, DirectCast throws
                   ' InvalidCastException.
                   Dim dlg As i8091Demo_VB.fmDlg2 = DirectCast(dialog, i8091Demo_VB.fmDlg2)
                   ' radioButton1 picks X and radioButton2 Y.
                   If x Then dlg.radioButton1.Checked = True Else dlg.radioButton2.Checked = True
                   ' The second panel is always set to one of its two buttons, radioButton3 when
                   ' ccw is left at its default.
                   If ccw Then dlg.radioButton4.Checked = True Else dlg.radioButton3.Checked = True
                   ' Nothing leaves textBox1 as the dialog opened it, while "" clears it, which
                   ' MoveWithoutAPulseOrWithASpeedOutOfRangeStoresAndSendsNothing uses to give no
                   ' pulse count.
                   If number IsNot Nothing Then dlg.textBox1.Text = number
               End Sub
    End Function

    ''' <summary>
    ''' Fills fmDlg1's boxes from the first in order; fewer texts leave the rest as shown, and a
    ''' fifth text would throw IndexOutOfRangeException at boxes(4).
    ''' </summary>
    Private Shared Function Values(ParamArray texts() As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim dlg As i8091Demo_VB.fmDlg1 = DirectCast(dialog, i8091Demo_VB.fmDlg1)
                   Dim boxes() As TextBox = {dlg.textBox1, dlg.textBox2, dlg.textBox3, dlg.textBox4}
                   For n As Integer = 0 To texts.Length - 1
                       boxes(n).Text = texts(n)
                   Next
               End Sub
    End Function

    Private Function ResultLines() As String()
        ' The list is compared whole, so the tests rely on each result button replacing the list
        ' rather than adding to it.
        Return form.listBoxMsg.Items.Cast(Of Object)().Select(Function(item) item.ToString()).ToArray()
    End Function

    <Test> Public Sub StartFindsTheCardAndSendsTheShownSettings()
        Dim sent As String = Start()
        Assert.That(form.labelCard.Text, [Is].EqualTo("I-8091 Card in 5 Slot"))
        Assert.That(form.comboBoxSlot.Text, [Is].EqualTo("5"))
        Assert.That({form.panel1, form.panel2, form.panel3, form.panel4, form.panel5, form.btnInitial}.All(Function(c) c.Enabled), [Is].True)
        Assert.That(form.textBoxLSP.Text, [Is].EqualTo("5"))
        Assert.That(form.textBoxXson.Text, [Is].EqualTo("ON"))
        ' SET_VAR carries the four settings in box order: 10 is the DDA box, 5 matches textBoxLSP,
        ' and 150 is the HSP box, as SetVarShowsAndSendsTheEditedValues shows.
        Assert.That(sent, Does.Contain("slot 5 I8091 REGISTRATION 5").And.Contain("slot 5 I8091 SET_VAR 10 3 5 150").And.Contain("slot 5 I8091 SET_SERVO_ON 1 1"))
    End Sub

    <Test> Public Sub StartWithoutACardLeavesThePanelsOff()
        ' Takes effect because the form is only built in Start, after this line.
        Environment.SetEnvironmentVariable("WINCON_SLOTS", "")
        Start()
        Assert.That(form.labelCard.Text, [Is].EqualTo("I-8091 Card Not found"))
        ' Or joins the two flags, so the assertion fails if either control is enabled.
        Assert.That(form.panel3.Enabled Or form.btnInitial.Enabled, [Is].False)
    End Sub

    <Test> Public Sub SlotComboProbesTheChosenSlot()
        Start()
        form.comboBoxSlot.SelectedIndex = 2
        Assert.That(form.labelCard.Text, [Is].EqualTo("I-8091 Card Not found"))
        Assert.That(form.panel1.Enabled, [Is].False)
        ' Only this change is captured, so sent holds just what moving back to slot 5 printed.
        Dim sent As String = Printed(Sub() form.comboBoxSlot.SelectedIndex = 4)
        Assert.That(form.labelCard.Text, [Is].EqualTo("I-8091 Card in 5 Slot"))
        Assert.That(form.panel1.Enabled, [Is].True)
        Assert.That(sent, Does.Contain("REGISTRATION 5"))
    End Sub

    <Test> Public Sub InitialSendsTheCurrentSettingsAgain()
        Start()
        ' DDA goes from 10 to 20, so btnInitial can be seen sending the edited value; Values("20")
        ' fills only the first box.
        Send(form.btnSetVar, Values("20"))
        Dim sent As String = Printed(AddressOf form.btnInitial.PerformClick)
        ' "3 5 150" shows that the boxes left untouched keep their start-up values.
        Assert.That(sent, Does.Contain("RESET_SYSTEM").And.Contain("SET_VAR 20 3 5 150").And.Contain("SET_NC 0"))
    End Sub

    <Test> Public Sub ResetSystemStopsTheAxes()
        Start()
        ' X is set running first, so a stopped X afterwards is the reset's doing.
        Send(form.btnLspMove, Axis(x:=True))
        form.btnResetSystem.PerformClick()
        Assert.That(form.textBoxCmd.Text, [Is].EqualTo("Reset System"))
        ' Read from the card through Wcon.I8091, not from the form.
        Assert.That(Wcon.I8091.IS_X_STOP(Card), [Is].EqualTo(1))
    End Sub

    <Test> Public Sub SetVarShowsAndSendsTheEditedValues()
        Start()
        Dim sent As String = Send(form.btnSetVar,
                                  Sub(dialog)
                                      ' Asserted inside the fill, while the dialog is still open.
                                      Assert.That(dialog.Text, [Is].EqualTo("I-8091 Set Var"))
                                      Values("12", "4", "8", "300")(dialog)
                                  End Sub)
        Assert.That(form.textBoxDDA.Text & " " & form.textBoxHSP.Text, [Is].EqualTo("12 300"))
        Assert.That(sent, Does.Contain("slot 5 I8091 SET_VAR 12 4 8 300"))
    End Sub

    <Test> Public Sub SetDefDirModeServoAndNcShowAndSendTheChoice()
        Start()
        ' Joined so one Contains chain checks all four; Contains does not care about order.
        Dim sent As String = Send(form.btnSetDefdir, Axis(x:=False, ccw:=False)) &
                             Send(form.btnSetMode, Axis(x:=False, ccw:=True)) &
                             Send(form.btnSetServoOn, Axis(x:=True, ccw:=False)) &
                             Send(form.btnSetNc, Axis(x:=False))
        ' SET_DEFDIR 1 0 shows as X REVERSE and Y NORMAL, so 1 reads REVERSE and 0 NORMAL, as
        ' InfoShowTellsZeroFromAnyOtherValue confirms for any nonzero value.
        Assert.That(form.textBoxXdir.Text & " " & form.textBoxYdir.Text, [Is].EqualTo("REVERSE NORMAL"))
        Assert.That(form.textBoxXmode.Text & " " & form.textBoxYmode.Text, [Is].EqualTo("PULSE_DIR PULSE_DIR"))
        Assert.That(form.textBoxXson.Text & " " & form.textBoxYson.Text, [Is].EqualTo("OFF OFF"))
        Assert.That(form.textBoxNC.Text, [Is].EqualTo("ON"))
        Assert.That(sent, Does.Contain("SET_DEFDIR 1 0").And.Contain("SET_MODE 1 1").And.Contain("SET_SERVO_ON 0 0").And.Contain("SET_NC 1"))
    End Sub

    <Test> Public Sub IsXStopAndIsYStopReadTheCardsState()
        Start()
        Send(form.btnLspMove, Axis(x:=True))
        form.btnIsXStop.PerformClick()
        ' After the second press the list holds one line, not two, so each press replaces the
        ' list.
        Assert.That(ResultLines(), [Is].EqualTo({"X Stop=No"}))
        form.btnIsYStop.PerformClick()
        ' Y was never moved, so it reads stopped while X runs.
        Assert.That(ResultLines(), [Is].EqualTo({"Y Stop=Yes"}))
        form.btnStopX.PerformClick()
        form.btnIsXStop.PerformClick()
        Assert.That(ResultLines(), [Is].EqualTo({"X Stop=Yes"}))
    End Sub

    <Test> Public Sub LimitXAndYShowTheSwitchBitsOneALine()
        ' 18 is 16 + 2, bits 1 and 4, so /LS11 on the second line and /LS14 on the fifth read 1;
        ' 64 sets only bit 6.
        Environment.SetEnvironmentVariable("WINCON_I8091_LIMITS", "18,64")
        Start()
        form.btnLimitX.PerformClick()
        ' Eight lines, one per bit, from bit 0 at the top.
        Assert.That(ResultLines(), [Is].EqualTo({"/ORG1=0", "/LS11=1", "xxx  =0", "xxx  =0", "/LS14=1", "/FFEF=0", "/FFFF=0", "/EMG =0"}))
        form.btnLimitY.PerformClick()
        ' Only the set bits are compared, so the other Y names are not pinned here.
        Assert.That(ResultLines().Where(Function(line) line.EndsWith("=1")), [Is].EqualTo({"/XSTOP=1"}))
        Assert.That(form.textBoxCmd.Text, [Is].EqualTo("Limit Y"))
    End Sub

    <Test> Public Sub StopXStopYAndStopAllStopTheirAxes()
        Start()
        Send(form.btnHspMove, Axis(x:=True))
        ' Both axes run so stopping Y alone can be seen to leave X running.
        Send(form.btnHspMove, Axis(x:=False))
        form.btnStopY.PerformClick()
        ' As the card reports it, 0 is running and 1 is stopped.
        Assert.That({Wcon.I8091.IS_X_STOP(Card), Wcon.I8091.IS_Y_STOP(Card)}, [Is].EqualTo({0, 1}))
        form.btnStopX.PerformClick()
        Assert.That(Wcon.I8091.IS_X_STOP(Card), [Is].EqualTo(1))
        ' Both axes are restarted so Stop ALL is seen stopping two running axes.
        Send(form.btnLspMove, Axis(x:=True))
        Send(form.btnLspMove, Axis(x:=False))
        form.btnStopAll.PerformClick()
        Assert.That(form.textBoxCmd.Text, [Is].EqualTo("Stop ALL"))
        Assert.That({Wcon.I8091.IS_X_STOP(Card), Wcon.I8091.IS_Y_STOP(Card)}, [Is].EqualTo({1, 1}))
    End Sub

    <Test> Public Sub SlowStopSlowDownAndOrgGoToTheChosenAxis()
        Start()
        Send(form.btnLspMove, Axis(x:=False))
        Dim sent As String = Send(form.btnSlowDown, Axis(x:=False))
        ' Slowing down leaves Y running; only the slow stop brings it to 1.
        Assert.That(Wcon.I8091.IS_Y_STOP(Card), [Is].EqualTo(0))
        sent &= Send(form.btnSlowStop, Axis(x:=False))
        Assert.That(Wcon.I8091.IS_Y_STOP(Card), [Is].EqualTo(1))
        sent &= Send(form.btnLspOrg, Axis(x:=True)) & Send(form.btnHspOrg, Axis(x:=False))
        ' Axis numbers are X 1 and Y 2: Axis(x:=True) gives LSP_ORG 1 1 and Axis(x:=False) gives
        ' HSP_ORG 1 2.
        Assert.That(sent, Does.Contain("SLOW_DOWN 2").And.Contain("SLOW_STOP 2").And.Contain("LSP_ORG 1 1").And.Contain("HSP_ORG 1 2"))
        ' OK on an untouched dialog, with no axis checked, must print nothing.
        sent = Send(form.btnSlowStop, Sub(dialog) Return)
        Assert.That(sent, [Is].Empty, "no axis chosen, nothing sent")
    End Sub

    <Test> Public Sub SingleAxisMovesSendAxisPulsesDirectionAndSpeed()
        Start()
        Dim sent As String = Send(form.btnLspPulseMove, Axis(x:=True, number:="250")) &
                             Send(form.btnHspPulseMove, Axis(x:=False, number:="-40")) &
                             Send(form.btnLspMove, Axis(x:=False, ccw:=True)) &
                             Send(form.btnHspMove, Axis(x:=True)) &
                             Send(form.btnCspMove, Axis(x:=True, ccw:=True, number:="300"))
        ' Pulse moves send the axis, then a signed count (-40 passes as typed); run moves send the
        ' direction first (CW 0, CCW 1), then the axis, so Y CCW gives LSP_MOVE 1 2, and CSP_MOVE
        ' adds the typed speed.
        Assert.That(sent, Does.Contain("LSP_PULSE_MOVE 1 250").And.Contain("HSP_PULSE_MOVE 2 -40").And.Contain("LSP_MOVE 1 2").And.Contain("HSP_MOVE 0 1").And.Contain("CSP_MOVE 1 1 300"))
    End Sub

    <Test> Public Sub IntpPulseAndIntpLineSendTheTwoValues()
        Start()
        ' Both values pass as typed, sign included.
        Dim sent As String = Send(form.btnIntpPulse, Values("100", "-50")) & Send(form.btnIntpLine, Values("3000", "4000"))
        Assert.That(sent, Does.Contain("INTP_PULSE 100 -50").And.Contain("INTP_LINE 3000 4000"))
    End Sub

    <Test> Public Sub PathsRunUntilIntpStopIsReady()
        Start()
        Dim sent As String = Send(form.btnIntpLine02, Values("100", "40", "10"))
        ' EndWith proves INTP_STOP is the last line printed, so the job keeps calling it until the
        ' path reports done.
        Assert.That(sent, Does.Contain("INTP_LINE02 100 40 10 0").And.EndWith("INTP_STOP 0" & Environment.NewLine))
        sent = Send(form.btnCircle02,
                    Sub(dialog)
                        Values("3", "4")(dialog)
                        ' Checking radioButton2 yields the 1 that follows the two typed values.
                        DirectCast(dialog, i8091Demo_VB.fmDlg1).radioButton2.Checked = True
                    End Sub)
        Assert.That(sent, Does.Contain("INTP_CIRCLE02 3 4 1 5 0").And.EndWith("INTP_STOP 0" & Environment.NewLine))
        sent = Send(form.btnArc02, Values("30", "40", "50", "20"))
        ' The 1 between 50 and 20 is not typed; it is placed between the third and fourth box
        ' values.
        Assert.That(sent, Does.Contain("INTP_ARC02 30 40 50 1 20 0").And.EndWith("INTP_STOP 0" & Environment.NewLine))
        Assert.That(Wcon.I8091.IS_X_STOP(Card), [Is].EqualTo(1))
    End Sub

    <Test> Public Sub ExitClosesOnlyOnYes()
        Start()
        ExitAsksFirst(form, form.btnExit)
    End Sub

    ' The rules that the jobs rest on.

    <Test> Public Sub InfoShowTellsZeroFromAnyOtherValue()
        Start()
        ' 2 stands for any nonzero value; 0 comes second so every box is seen to change back.
        For Each value As Byte In {2, 0}
            i8091Demo_VB.fmMain.card1_xmode = value
            i8091Demo_VB.fmMain.card1_ydir = value
            i8091Demo_VB.fmMain.card1_yson = value
            i8091Demo_VB.fmMain.card1_NCmode = value
            ' The boxes are read after a cancelled dialog, so they are refreshed from the shared
            ' fields even when nothing is sent.
            Answer(AddressOf form.btnSetNc.PerformClick, Sub(dialog) Press(dialog, "Cancel"))
            Dim shown As String = String.Join(" ", form.textBoxXmode.Text, form.textBoxYdir.Text, form.textBoxYson.Text, form.textBoxNC.Text)
            Assert.That(shown, [Is].EqualTo(If(value = 0, "CW_CCW NORMAL OFF OFF", "PULSE_DIR REVERSE ON ON")))
        Next
    End Sub

    <Test> Public Sub CancelTextThatIsNotANumberOrASpeedOutOfRangeStoresAndSendsNothing()
        Start()
        Dim sent As String = Printed(Sub() Answer(AddressOf form.btnSetVar.PerformClick, Sub(dialog) Press(dialog, "Cancel")))
        ' "ten" is not a number and -1 is out of range; OK refuses both with a note.
        sent &= Refused(form.btnSetVar, Values("20", "ten")) & Refused(form.btnSetVar, Values("20", "3", "-1"))
        ' DDA still shows its start value 10, so the refused input was not stored.
        Assert.That(form.textBoxDDA.Text, [Is].EqualTo("10"))
        ' Read before the refused line so the check below can show it unchanged.
        Dim x As Integer = i8091Demo_VB.fmMain.x
        sent &= Refused(form.btnIntpLine, Values("12345", ""))
        Assert.That(i8091Demo_VB.fmMain.x, [Is].EqualTo(x))
        ' 3000 is refused in the third box, where PathsRunUntilIntpStopIsReady accepts 10.
        sent &= Refused(form.btnIntpLine02, Values("100", "40", "3000"))
        Assert.That(sent, Does.Not.Contain("SET_VAR").And.Not.Contain("INTP"))
    End Sub

    <Test> Public Sub MoveWithoutAPulseOrWithASpeedOutOfRangeStoresAndSendsNothing()
        Start()
        ' ccw:=(dir = 0) picks the direction opposite the stored one, so an accepted move would
        ' have changed dir; equality afterwards shows nothing was stored.
        Dim dir As Byte = i8091Demo_VB.fmMain.dir
        ' An empty pulse box and a speed of 3000 are both refused.
        Dim sent As String = Refused(form.btnLspPulseMove, Axis(x:=True, number:="")) &
                             Refused(form.btnCspMove, Axis(x:=True, ccw:=(dir = 0), number:="3000"))
        Assert.That(i8091Demo_VB.fmMain.dir, [Is].EqualTo(dir))
        Assert.That(sent, Does.Not.Contain("MOVE"))
    End Sub
End Class
