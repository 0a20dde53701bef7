' Drives an I8091 motion card from a Windows Forms window. On load it fills a shared set of
' default card settings, scans slots 1 to 7 for a module that reports 91, and initializes each one
' it finds, keeping the last as the active slot91. Each button handler then sends one library
' command to slot91. Configuration and motion handlers first reset btnOK and the relevant Shared
' parameters, open a modal dialog, and send only if btnOK is True afterward. infoShow mirrors the
' shared card1_ settings into text boxes, and the interpolation commands ending in 02 block until
' INTP_STOP reports READY.
Imports System.ComponentModel
Imports Wincon.Wcon.System
Imports Wincon.Wcon.I8091
Public Class fmMain

    '\\ Global Variable
    Public Shared card1_slot As Integer

    ''' <summary>
    ''' The card1_ fields are Shared, so there is one copy that can be read and written without a
    ''' form reference. fmMain_Load gives them defaults, i8091_Initialize and the Set handlers send
    ''' them to the card, and infoShow displays them.
    ''' </summary>
    Public Shared card1_DDA As Byte
    Public Shared card1_AD As Byte
    Public Shared card1_LSP As Integer
    Public Shared card1_HSP As Integer
    Public Shared card1_xmode As Byte
    Public Shared card1_ymode As Byte
    Public Shared card1_xdir As Byte
    Public Shared card1_ydir As Byte
    Public Shared card1_xson As Byte
    Public Shared card1_yson As Byte
    Public Shared card1_NCmode As Byte
    ''' <summary>
    ''' Holds the i8091_ command number of the last dialog-driven button. It is set before the modal
    ''' dialog opens, so it is already in place while the dialog runs.
    ''' </summary>
    Public Shared cmdNo As Byte
    ''' <summary>
    ''' Every library call in the handlers targets this slot. It stays 1 until the slot scan or the
    ''' combo box changes it.
    ''' </summary>
    Public slot91 As Byte = 1       'I8091 slot
    Public find91 As Boolean = False    'I8091 find OK ?
    Public StrTmp As String

    Public ModuleNo As Byte
    ''' <summary>
    ''' Loop counter for the slot scan in fmMain_Load, declared as a field rather than a local.
    ''' </summary>
    Public i As Byte
    ''' <summary>
    ''' Command numbers 1 to 27, one per library operation, stored in cmdNo by the handlers before
    ''' they open a dialog.
    ''' </summary>
    Public Const i8091_Reset_System As Byte = 1
    Public Const i8091_Set_Var As Byte = 2
    Public Const i8091_Set_Defdir As Byte = 3
    Public Const i8091_Set_Mode As Byte = 4
    Public Const i8091_Set_Servo_On As Byte = 5
    Public Const i8091_Set_Nc As Byte = 6
    Public Const i8091_Stop_X As Byte = 7
    Public Const i8091_Stop_Y As Byte = 8
    Public Const i8091_Stop_All As Byte = 9
    Public Const i8091_Is_X_Stop As Byte = 10
    Public Const i8091_Is_Y_Stop As Byte = 11
    Public Const i8091_Limit_X As Byte = 12
    Public Const i8091_Limit_Y As Byte = 13
    Public Const i8091_Lsp_Pulse_Move As Byte = 14
    Public Const i8091_Hsp_Pulse_Move As Byte = 15
    Public Const i8091_Lsp_Move As Byte = 16
    Public Const i8091_Hsp_Move As Byte = 17
    Public Const i8091_Csp_Move As Byte = 18
    Public Const i8091_Lsp_Org As Byte = 19
    Public Const i8091_Hsp_Org As Byte = 20
    Public Const i8091_Slow_Down As Byte = 21
    Public Const i8091_Slow_Stop As Byte = 22
    Public Const i8091_Intp_Pulse As Byte = 23
    Public Const i8091_Intp_Line As Byte = 24
    Public Const i8091_Intp_Line02 As Byte = 25
    Public Const i8091_Intp_Circle02 As Byte = 26
    Public Const i8091_Intp_Arc02 As Byte = 27
    '\\ include file
    Public Const NORMAL As Byte = 0
    ''' <summary>
    ''' With NORMAL above, these are byte codes passed straight to the library: NORMAL/REVERSE for
    ''' direction, ON_/OFF_ for servo and NC, and CW_CCW/PULSE_DIR for output mode. infoShow treats
    ''' any value other than the first of each pair as the second.
    ''' </summary>
    Public Const REVERSE As Byte = 1
    Public Const ON_ As Byte = 1
    Public Const OFF_ As Byte = 0
    Public Const CW_CCW As Byte = 0
    Public Const PULSE_DIR As Byte = 1
    ''' <summary>
    ''' Compared with the result of INTP_STOP in the wait loops of the 02 interpolation handlers.
    ''' </summary>
    Public Const READY As Byte = 0
    Public Const X_axis As Byte = 1
    Public Const Y_axis As Byte = 2
    Public Const CW As Byte = 0
    Public Const CCW As Byte = 1
    ''' <summary>
    ''' Shared motion parameters that the handlers clear before ShowDialog and read back after it.
    ''' For example, if axis is still 0 after the dialog, no axis was chosen and nothing is sent.
    ''' </summary>
    Public Shared axis As Byte = 1
    Public Shared dir As Byte = 0
    Public Shared pulse As Integer = 0
    Public Shared speed As Integer = 0
    Public Shared xpulse As Integer = 0
    Public Shared ypulse As Integer = 0
    Public Shared x As Integer = 0
    Public Shared y As Integer = 0
    Public Shared R As Integer = 0  '/*radius*/
    ''' <summary>
    ''' Gate for every dialog-driven command. It is set to False before each ShowDialog and tested
    ''' afterward, so a True left over from an earlier dialog can never send a command.
    ''' </summary>
    Public Shared btnOK As Boolean = False

    Public Sub New()
        MyBase.New()

        '
        ' Required by the Windows Form Designer
        '
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs the message loop on a new fmMain until that form closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New fmMain)
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Close goes through fmMain_Closing, so the exit button also asks for confirmation.
        Me.Close()
    End Sub

    Private Sub fmMain_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        Dim Answer As Integer
        Answer = MsgBox("Do you want to Close Demo?", MsgBoxStyle.YesNo, "Demo")
        ' Cancelling keeps the form open; any answer other than No lets the close continue.
        If Answer = vbNo Then e.Cancel = True
    End Sub
    '
    'set Combox return condition
    Private Sub infoShow()
        ' The text assignments rely on implicit conversion of the numeric fields to strings. Each
        ' mode pair maps only two ways: for example, card1_xmode = 1, or any other non-zero value,
        ' shows PULSE_DIR.
        comboBoxSlot.Text = slot91
        textBoxDDA.Text = card1_DDA
        textBoxAD.Text = card1_AD
        textBoxLSP.Text = card1_LSP
        textBoxHSP.Text = card1_HSP
        If card1_xmode = CW_CCW Then
            textBoxXmode.Text = "CW_CCW"
        Else
            textBoxXmode.Text = "PULSE_DIR"
        End If
        If card1_ymode = CW_CCW Then
            textBoxYmode.Text = "CW_CCW"
        Else
            textBoxYmode.Text = "PULSE_DIR"
        End If
        If card1_xdir = NORMAL Then
            textBoxXdir.Text = "NORMAL"
        Else
            textBoxXdir.Text = "REVERSE"
        End If
        If card1_ydir = NORMAL Then
            textBoxYdir.Text = "NORMAL"
        Else
            textBoxYdir.Text = "REVERSE"
        End If
        If card1_xson = OFF_ Then
            textBoxXson.Text = "OFF"
        Else
            textBoxXson.Text = "ON"
        End If
        If card1_yson = OFF_ Then
            textBoxYson.Text = "OFF"
        Else
            textBoxYson.Text = "ON"
        End If
        If card1_NCmode = OFF_ Then
            textBoxNC.Text = "OFF"
        Else
            textBoxNC.Text = "ON"
        End If
    End Sub

    Private Sub i8091_Initialize()
        Dim name As String = ""
        ' Re-checks that slot91 still reports module 91. If it does not, nothing is sent and the
        ' panels keep whatever enabled state they had.
        If GetNameOfModule(slot91, name) = 91 Then      'GetNameOfModule = N,display the model number
            btnInitial.Enabled = True                    'Enable button
            panel1.Enabled = True
            panel2.Enabled = True
            panel3.Enabled = True
            panel4.Enabled = True
            panel5.Enabled = True
            StrTmp = "I-8091 Card in " & Convert.ToString(slot91) & " Slot"   'display message
            labelCard.Text = StrTmp
            ' Registration and reset come first, so the five settings calls that follow apply to a
            ' freshly reset card. They run in the order variables, default directions, output
            ' mode, servo, NC.
            REGISTRATION(slot91, slot91)                                     ' I8091_REGISTRATION
            RESET_SYSTEM(slot91)
            ' Convert.ToUInt16 throws OverflowException if LSP or HSP is negative or above 65535.
            ' With the defaults 5 and 150, both convert unchanged.
            SET_VAR(slot91, card1_DDA, card1_AD, Convert.ToUInt16(card1_LSP), Convert.ToUInt16(card1_HSP))
            SET_DEFDIR(slot91, card1_xdir, card1_ydir)
            SET_MODE(slot91, card1_xmode, card1_ymode)
            SET_SERVO_ON(slot91, card1_xson, card1_yson)
            SET_NC(slot91, card1_NCmode)
        End If
    End Sub

    Private Sub fmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim name As String = ""

        ' The defaults are set before the scan, so the first infoShow shows them and any
        ' i8091_Initialize run by the scan sends them.
        card1_DDA = 10      'default inital value"
        card1_AD = 3
        card1_LSP = 5
        card1_HSP = 150
        card1_xmode = CW_CCW
        card1_ymode = CW_CCW
        card1_xdir = NORMAL
        card1_ydir = NORMAL
        card1_xson = ON_
        card1_yson = ON_
        card1_NCmode = OFF_

        infoShow()
        '   search the I-8091 card
        For i = 1 To 7
            ModuleNo = GetNameOfModule(i, name)
            Select Case ModuleNo
                Case 91
                    slot91 = i
                    find91 = True
                    i8091_Initialize()
            End Select
        Next i

        ' find91 keeps its initial False when no slot matched, and the combo box then falls back
        ' to slot 1.
        If find91 = True Then                            '   If find91 = OK
            StrTmp = "I-8091 Card in " & Convert.ToString(slot91) & " Slot"      'display message of card or not
            labelCard.Text = StrTmp
            comboBoxSlot.Text = slot91
        Else
            StrTmp = "I-8091 Card Not found"
            labelCard.Text = StrTmp
            comboBoxSlot.Text = 1
        End If
    End Sub

    Private Sub comboBoxSlot_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboBoxSlot.SelectedIndexChanged
        Dim name As String = ""
        ' Convert.ToByte throws FormatException for non-numeric text and OverflowException for
        ' values above 255.
        Dim id As Byte = Convert.ToByte(comboBoxSlot.Text)

        If GetNameOfModule(id, name) = 91 Then          'GetNameOfModule = N,display the model number
            slot91 = id
            find91 = True
            StrTmp = "I-8091 Card in " & comboBoxSlot.Text & " Slot"   'display message
            labelCard.Text = StrTmp
            ' Choosing a slot that holds the card re-runs the full initialization with the current
            ' shared settings, not the load-time defaults.
            i8091_Initialize()
        Else
            StrTmp = "I-8091 Card Not found"
            labelCard.Text = StrTmp
            ' When the chosen slot lacks the card, the controls are disabled, but slot91 and
            ' find91 keep their earlier values.
            btnInitial.Enabled = False
            panel1.Enabled = False
            panel2.Enabled = False
            panel3.Enabled = False
            panel4.Enabled = False
            panel5.Enabled = False
        End If
    End Sub

    Private Sub btnResetSystem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetSystem.Click
        textBoxCmd.Text = "Reset System"
        RESET_SYSTEM(slot91)        '   call reset_system
    End Sub

    Private Sub btnSetVar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetVar.Click
        ' cmdNo is set before the dialog, and the card1_ settings are read after it closes.
        ' infoShow runs even when btnOK is False, so the display shows whatever the shared fields
        ' now hold.
        cmdNo = i8091_Set_Var       'i8091_Set_Var =2
        textBoxCmd.Text = "Set Var"
        btnOK = False
        Dim fmDlg As fmDlg1 = New fmDlg1()
        fmDlg.ShowDialog()
        infoShow()
        If (btnOK) Then
            SET_VAR(slot91, card1_DDA, card1_AD, Convert.ToUInt16(card1_LSP), Convert.ToUInt16(card1_HSP))       ' call set_var function
        End If

    End Sub

    Private Sub btnSetDefdir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetDefdir.Click
        cmdNo = i8091_Set_Defdir   '//i8091_Set_Defdir =3
        textBoxCmd.Text = "Set DefDir"

        btnOK = False
        ' fmDlg2 serves Set DefDir, Set Mode, Servo On, Set NC and the single-axis motion
        ' commands. Only cmdNo differs among these handlers before the dialog opens.
        Dim fmDlg As fmDlg2 = New fmDlg2()      'call dlg2
        fmDlg.ShowDialog()
        infoShow()
        If (btnOK) Then
            SET_DEFDIR(slot91, card1_xdir, card1_ydir)       ' call set_defdir function
        End If
    End Sub

    Private Sub btnSetMode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetMode.Click
        cmdNo = i8091_Set_Mode      ' //i8091_Set_Mode =4
        textBoxCmd.Text = "Set Mode"

        btnOK = False
        Dim fmDlg As fmDlg2 = New fmDlg2()
        fmDlg.ShowDialog()
        infoShow()
        If (btnOK) Then
            SET_MODE(slot91, card1_xmode, card1_ymode)       ' call set_mode function
        End If
    End Sub

    Private Sub btnSetServoOn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetServoOn.Click
        cmdNo = i8091_Set_Servo_On
        textBoxCmd.Text = "Set Servo On"

        btnOK = False
        Dim fmDlg As fmDlg2 = New fmDlg2()
        fmDlg.ShowDialog()
        infoShow()
        If (btnOK) Then
            SET_SERVO_ON(slot91, card1_xson, card1_yson)       ' call set_servo_on function
        End If
    End Sub

    Private Sub btnSetNc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetNc.Click
        cmdNo = i8091_Set_Nc
        textBoxCmd.Text = "Set NC"

        btnOK = False
        Dim fmDlg As fmDlg2 = New fmDlg2()
        fmDlg.ShowDialog()
        infoShow()
        If (btnOK) Then
            SET_NC(slot91, card1_NCmode)
        End If
    End Sub

    Private Sub btnInitial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInitial.Click
        i8091_Initialize()      'call i8091_Initialize function
    End Sub

    Private Sub btnIsXStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIsXStop.Click
        textBoxCmd.Text = "Is X Stop"
        listBoxMsg.Items.Clear()                        ' call Is_X_Stop function
        ' Any return value other than 1 is reported as not stopped.
        Select Case IS_X_STOP(slot91)
            Case Is = 1
                listBoxMsg.Items.Add("X Stop=Yes")
            Case Else
                listBoxMsg.Items.Add("X Stop=No")
        End Select
    End Sub

    Private Sub btnIsYStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIsYStop.Click
        textBoxCmd.Text = "Is Y Stop"
        listBoxMsg.Items.Clear()                                 'call Is_Y_Stop function
        Select Case IS_Y_STOP(slot91)
            Case Is = 1
                listBoxMsg.Items.Add("Y Stop=Yes")
            Case Else
                listBoxMsg.Items.Add("Y Stop=No")
        End Select
    End Sub

    Private Sub btnLimitX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLimitX.Click
        Dim status As Byte
        textBoxCmd.Text = "Limit X"
        status = LIMIT_X(slot91)        'LIMIT_X function
        listBoxMsg.Items.Clear()
        ' Each line isolates one bit of the status byte by masking it and dividing by its weight,
        ' which yields 0 or 1. For status 18 (bits 1 and 4 set), /LS11 and /LS14 show 1 and the
        ' rest show 0. The / operator gives a Double, which prints as 0 or 1 because the masked
        ' value is exactly 0 or the divisor.
        listBoxMsg.Items.Add("/ORG1=" & Convert.ToString(status And 1))
        listBoxMsg.Items.Add("/LS11=" & Convert.ToString((status And 2) / 2))
        listBoxMsg.Items.Add("xxx  =" & Convert.ToString((status And 4) / 4))
        listBoxMsg.Items.Add("xxx  =" & Convert.ToString((status And 8) / 8))
        listBoxMsg.Items.Add("/LS14=" & Convert.ToString((status And 16) / 16))
        listBoxMsg.Items.Add("/FFEF=" & Convert.ToString((status And 32) / 32))
        listBoxMsg.Items.Add("/FFFF=" & Convert.ToString((status And 64) / 64))
        listBoxMsg.Items.Add("/EMG =" & Convert.ToString((status And 128) / 128))
    End Sub

    Private Sub btnLimitY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLimitY.Click
        Dim status As Byte
        textBoxCmd.Text = "Limit Y"
        status = LIMIT_Y(slot91)                        'LIMIT_Y function
        listBoxMsg.Items.Clear()
        ' Same masking as btnLimitX_Click, testing bits 0 through 7 in order, but with the Y
        ' status labels.
        listBoxMsg.Items.Add("/ORG2 =" & Convert.ToString(status And 1))
        listBoxMsg.Items.Add("/LS21 =" & Convert.ToString((status And 2) / 2))
        listBoxMsg.Items.Add("xxx   =" & Convert.ToString((status And 4) / 4))
        listBoxMsg.Items.Add("xxx   =" & Convert.ToString((status And 8) / 8))
        listBoxMsg.Items.Add("/LS14 =" & Convert.ToString((status And 16) / 16))
        listBoxMsg.Items.Add(" CPUS =" & Convert.ToString((status And 32) / 32))
        listBoxMsg.Items.Add("/XSTOP=" & Convert.ToString((status And 64) / 64))
        listBoxMsg.Items.Add("/YSTOP=" & Convert.ToString((status And 128) / 128))
    End Sub

    Private Sub btnStopX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStopX.Click
        textBoxCmd.Text = "Stop X"
        ' The three stop handlers send at once, with no dialog and no btnOK check.
        STOP_X(slot91)                              ' call stop_x function
    End Sub

    Private Sub btnStopY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStopY.Click
        textBoxCmd.Text = "Stop Y"
        STOP_Y(slot91)                              'call stop_y function
    End Sub

    Private Sub btnStopAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStopAll.Click
        textBoxCmd.Text = "Stop ALL"
        STOP_ALL(slot91)                            'call stop_all function
    End Sub

    Private Sub btnSlowStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSlowStop.Click
        textBoxCmd.Text = "Slow Stop"
        cmdNo = i8091_Slow_Stop
        ' axis is cleared to 0, so a dialog closed without choosing an axis leaves 0 and the test
        ' below blocks the call.
        axis = 0
        btnOK = False
        Dim fmDlg As fmDlg2 = New fmDlg2()      'call dlg2
        fmDlg.ShowDialog()
        ' This is the non-short-circuit And. Both operands are Boolean, so the result equals
        ' AndAlso, except that both sides are always evaluated.
        If (btnOK And axis <> 0) Then
            SLOW_STOP(slot91, axis)                 ' call function
        End If
    End Sub

    Private Sub btnSlowDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSlowDown.Click
        textBoxCmd.Text = "Slow Down"
        cmdNo = i8091_Slow_Down
        axis = 0
        btnOK = False
        Dim fmDlg As fmDlg2 = New fmDlg2()      ' call dlg2
        fmDlg.ShowDialog()
        If (btnOK And axis <> 0) Then
            SLOW_DOWN(slot91, axis)             'calll slow_down function
        End If
    End Sub

    Private Sub btnLspOrg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLspOrg.Click
        textBoxCmd.Text = "LSP ORG"
        cmdNo = i8091_Lsp_Org
        axis = 0
        btnOK = False
        Dim fmDlg As fmDlg2 = New fmDlg2()
        fmDlg.ShowDialog()
        If (btnOK And axis <> 0) Then
            ' Only axis comes from the dialog; the middle argument is the constant 1 here and in
            ' btnHspOrg_Click.
            LSP_ORG(slot91, 1, axis)                    ' call function
        End If
    End Sub

    Private Sub btnHspOrg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHspOrg.Click
        textBoxCmd.Text = "HSP ORG"
        cmdNo = i8091_Hsp_Org
        axis = 0
        btnOK = False
        Dim fmDlg As fmDlg2 = New fmDlg2()
        fmDlg.ShowDialog()
        If (btnOK And axis <> 0) Then
            HSP_ORG(slot91, 1, axis)                ' call function
        End If
    End Sub

    Private Sub btnLspPulseMove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLspPulseMove.Click
        textBoxCmd.Text = "LSP Pulse Move"
        cmdNo = i8091_Lsp_Pulse_Move
        axis = 0
        ' pulse is reset to 0 so a count from an earlier move is not carried into this one.
        pulse = 0
        btnOK = False
        Dim fmDlg As fmDlg2 = New fmDlg2()
        fmDlg.ShowDialog()
        If (btnOK And axis <> 0) Then
            LSP_PULSE_MOVE(slot91, axis, pulse)     'call function
        End If
    End Sub

    Private Sub btnHspPulseMove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHspPulseMove.Click
        textBoxCmd.Text = "HSP Pulse Move"
        cmdNo = i8091_Hsp_Pulse_Move
        axis = 0
        pulse = 0
        btnOK = False
        Dim fmDlg As fmDlg2 = New fmDlg2()
        fmDlg.ShowDialog()
        If (btnOK And axis <> 0) Then
            HSP_PULSE_MOVE(slot91, axis, pulse)         'call function
        End If
    End Sub

    Private Sub btnLspMove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLspMove.Click
        textBoxCmd.Text = "LSP MOVE"
        cmdNo = i8091_Lsp_Move
        axis = 0
        btnOK = False
        Dim fmDlg As fmDlg2 = New fmDlg2()
        fmDlg.ShowDialog()
        If (btnOK And axis <> 0) Then
            ' dir is not reset before the dialog, so it keeps its last value, starting at 0 (CW)
            ' the first time.
            LSP_MOVE(slot91, dir, axis)             ' call function
        End If
    End Sub

    Private Sub btnHspMove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHspMove.Click
        textBoxCmd.Text = "HSP MOVE"
        cmdNo = i8091_Hsp_Move
        axis = 0
        btnOK = False
        Dim fmDlg As fmDlg2 = New fmDlg2()
        fmDlg.ShowDialog()
        If (btnOK And axis <> 0) Then
            HSP_MOVE(slot91, dir, axis)             ' call function
        End If
    End Sub

    Private Sub btnCspMove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCspMove.Click
        textBoxCmd.Text = "CSP Move"
        cmdNo = i8091_Csp_Move
        axis = 0
        pulse = 0
        btnOK = False
        Dim fmDlg As fmDlg2 = New fmDlg2()
        fmDlg.ShowDialog()
        If (btnOK And axis <> 0) Then
            ' speed goes through Convert.ToUInt16, which throws OverflowException for a negative
            ' value or one above 65535.
            CSP_MOVE(slot91, dir, axis, Convert.ToUInt16(speed))              ' call function
        End If
    End Sub

    Private Sub btnIntpPulse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntpPulse.Click
        cmdNo = i8091_Intp_Pulse
        textBoxCmd.Text = "Intp Pulse"

        btnOK = False
        xpulse = 0
        ypulse = 0
        Dim fmdlg As fmDlg1 = New fmDlg1()          ' call dlg1
        fmdlg.ShowDialog()
        infoShow()
        If (btnOK) Then
            ' CShort throws OverflowException when xpulse or ypulse lies outside -32768 to 32767;
            ' within that range the values pass as signed 16-bit counts.
            INTP_PULSE(slot91, CShort(xpulse), CShort(ypulse))                 ' call function
        End If
    End Sub

    Private Sub btnIntpLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntpLine.Click
        cmdNo = i8091_Intp_Line
        textBoxCmd.Text = "Intp Line"

        btnOK = False
        xpulse = 0
        ypulse = 0
        Dim fmdlg As fmDlg1 = New fmDlg1()          ' call dlg1
        fmdlg.ShowDialog()
        infoShow()
        If (btnOK) Then
            ' x and y are passed as they stand after the dialog.
            INTP_LINE(slot91, x, y)                         ' call function
        End If
    End Sub

    Private Sub btnIntpLine02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntpLine02.Click
        cmdNo = i8091_Intp_Line02
        textBoxCmd.Text = "Intp Line02"

        btnOK = False
        x = 0
        y = 0
        ' speed is preset to the current low speed, so with the default card1_LSP of 5 the call
        ' sends 5 unless it changes during the dialog.
        speed = card1_LSP
        Dim fmdlg As fmDlg1 = New fmDlg1()      ' call dlg1
        fmdlg.ShowDialog()
        infoShow()
        If (btnOK) Then
            INTP_LINE02(slot91, x, y, Convert.ToUInt16(speed), 0)         ' call function
            ' Polls INTP_STOP on the UI thread until it returns READY (0), so the window does not
            ' respond until the wait ends. Convert.ToByte throws if the result is outside 0 to
            ' 255.
            While (Convert.ToByte(INTP_STOP()) <> READY)

            End While
        End If
    End Sub

    Private Sub btnCircle02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCircle02.Click
        cmdNo = i8091_Intp_Circle02
        textBoxCmd.Text = "Intp Circle02"

        btnOK = False
        x = 0
        y = 0
        speed = card1_LSP
        Dim fmdlg As fmDlg1 = New fmDlg1()          ' call dlg1
        fmdlg.ShowDialog()
        infoShow()
        If (btnOK) Then
            ' dir is not reset in this handler, so it carries over from earlier dialogs. The loop
            ' below blocks the same way as in btnIntpLine02_Click.
            INTP_CIRCLE02(slot91, x, y, dir, Convert.ToUInt16(speed), 0)     ' call function
            While (Convert.ToByte(INTP_STOP()) <> READY)
            End While
        End If
    End Sub

    Private Sub btnArc02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnArc02.Click
        cmdNo = i8091_Intp_Arc02
        textBoxCmd.Text = "Intp Arc02"

        btnOK = False
        x = 0
        y = 0
        ' R is cleared along with x and y, so each arc dialog starts from zero values. The final 0
        ' argument matches the other 02 calls.
        R = 0
        speed = card1_LSP
        Dim fmdlg As fmDlg1 = New fmDlg1()          ' call dlg1
        fmdlg.ShowDialog()
        infoShow()
        If (btnOK) Then
            INTP_ARC02(slot91, x, y, R, dir, Convert.ToUInt16(speed), 0)  ' call function
            While (Convert.ToByte(INTP_STOP()) <> READY)
            End While
        End If
    End Sub

End Class
